Partial Class STOK_ISLEM_C
    Inherits System.Windows.Forms.Form

    Friend WithEvents RB_Yeni As System.Windows.Forms.RadioButton
    Friend WithEvents Button20 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
End Class
