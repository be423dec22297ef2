' Holds the controls of a Windows Forms dialog and manages their lifetime. The constructor builds
' the controls through InitializeComponent, and the two public flags let other code mark form
' state. Dispose releases the designer's component container and then hands cleanup to the base
' form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Stok_Fiy_Prot
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach handlers to these controls, and Friend lets other
    ''' classes in the same assembly reach them.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CbM_Sube As eyaz.CbMs
    Friend WithEvents SGruplar1 As GALBEREX.SGruplar
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TNsayi2 As eyaz.TNsayi
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TNsayi1 As eyaz.TNsayi
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TNsayi6 As eyaz.TNsayi
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TNsayi5 As eyaz.TNsayi
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TNsayi4 As eyaz.TNsayi
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TNsayi3 As eyaz.TNsayi
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button23 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox81 As System.Windows.Forms.TextBox
    Friend WithEvents L_GRUP5 As System.Windows.Forms.Label

    ''' <summary>
    ''' Both flags start False and are public so code outside the form can set or read them.
    ''' </summary>
    Public SW As Boolean = False
    Public TAB_IZIN As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run here so the control fields hold live controls before the form
    ''' is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' When disposing is False, managed objects must not be touched. Components is Nothing
            ' when no designer components were added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
