' Windows Forms window that declares its controls: two tab pages of panels, two eyaz.XGrid grids,
' eyaz.Tmetin text inputs, eyaz.TbTarih date inputs, combo boxes, labels, DevExpress buttons and a
' context menu with two items. Its one event handler sends keyboard focus to the Metin member of
' Tm_Arama whenever the form becomes active, so typing starts in that input without a click.
Partial Public Class VIRMAN_GENEL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declaring the controls WithEvents lets any part of this partial class attach handlers to
    ''' them with Handles clauses. Friend scope makes them reachable from any code in the same
    ''' assembly, not only from inside this form.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents KKON As System.Windows.Forms.Label
    Friend WithEvents B_BUL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIKIS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_EKLE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_DUZELT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_YAZDIR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents Tm_Arama As eyaz.Tmetin
    Friend WithEvents CB_Kriter As System.Windows.Forms.ComboBox
    Friend WithEvents CB_Alanlar As System.Windows.Forms.ComboBox
    Friend WithEvents LBL_KOD As System.Windows.Forms.Label
    Friend WithEvents TM_KOD As eyaz.Tmetin
    Friend WithEvents LBL_ACK As System.Windows.Forms.Label
    Friend WithEvents TM_ACK As eyaz.Tmetin
    Friend WithEvents LBL_TAR As System.Windows.Forms.Label
    Friend WithEvents TB_TAR As eyaz.TbTarih
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents L_Borc As System.Windows.Forms.Label
    Friend WithEvents L_Alacak As System.Windows.Forms.Label
    Friend WithEvents Chb_Sgir As System.Windows.Forms.CheckBox
    Friend WithEvents B_KAYDET As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_YENI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_KAPAT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LBL_BTUT As System.Windows.Forms.Label
    Friend WithEvents LBL_ATUT As System.Windows.Forms.Label
    Friend WithEvents BFis_Kaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MuhasebeFişiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MuhasebeFişiniYazdırToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents L_BakiyeT As System.Windows.Forms.Label
    Friend WithEvents L_Bakiye As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

    ''' <summary>
    ''' Activated fires each time the form becomes the active window again, not just when it is
    ''' first shown. So after the user switches to another window and back, focus returns to
    ''' Tm_Arama.Metin and the control that had focus before is not restored.
    ''' </summary>
    Private Sub VIRMAN_GENEL_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' Focus is called on the Metin member of Tm_Arama rather than on Tm_Arama itself. The
        ' Boolean it returns is ignored, so if that control cannot take focus (for example, it is
        ' hidden or disabled), focus stays where it was and no error is raised.
        Tm_Arama.Metin.Focus()
    End Sub
End Class
