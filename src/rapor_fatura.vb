' Declares the fields of a Windows Forms report window: its labels, combo boxes, checked lists,
' group boxes and DevExpress buttons, along with custom eyaz and GALBEREX controls. Every control
' is a Friend WithEvents field, so other code in the same assembly can reach it and handlers can
' attach through Handles clauses. Alongside them sit a public Boolean flag, six public String
' fields and a private C_Filtre array, all of which begin at their default values.
Partial Public Class rapor_fatura
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This field is typed as IContainer and starts as Nothing, so code must assign it before
    ''' anything is added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one detaches Handles-bound
    ''' handlers from the old instance and attaches them to the new one; setting one to Nothing
    ''' silently drops its handlers.
    ''' </summary>
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Despite their names, ListBox2 and ListBox1 are CheckedListBox controls, so each item carries
    ''' a check state alongside any selection.
    ''' </summary>
    Friend WithEvents ListBox2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents T_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Tmetin2 As eyaz.Tmetin
    Friend WithEvents Tmetin1 As eyaz.Tmetin
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents P_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents K_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents O_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents L_5 As System.Windows.Forms.Label
    Friend WithEvents L_4 As System.Windows.Forms.Label
    Friend WithEvents L_3 As System.Windows.Forms.Label
    Friend WithEvents L_2 As System.Windows.Forms.Label
    Friend WithEvents L_1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Tmetin3 As eyaz.Tmetin
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents SGruplar1 As GALBEREX.SGruplar
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Tmetin4 As eyaz.Tmetin
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label

    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    ''' <summary>
    ''' G4 is a plain TextBox, unlike the custom eyaz text controls declared above.
    ''' </summary>
    Friend WithEvents G4 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Being Boolean, Kontrol starts as False. Since it is Public, any caller can flip it.
    ''' </summary>
    Public Kontrol As Boolean 'bu kontrol marka ve model listelerinin tümüne araba yapıldığı zaman
    '1 elemanda kalıcak amansa boş olacak isimlerin
    'takılmasını önlemek için ilk isim önce gidiyor sonra var ise geri geliyor
    'amma tümü seçildiği zaman o 1 elemandada gidecek diye yapıldı.

    Public grup, grup2, grup3, grup4, grup5, grup6 As String

    ''' <summary>
    ''' FL is declared without bounds, so it is Nothing until assigned or ReDim'd; indexing it or
    ''' reading its Length before then throws a NullReferenceException.
    ''' </summary>
    Private FL() As C_Filtre

End Class
