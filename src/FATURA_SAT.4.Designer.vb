Partial Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents TbTarih6 As eyaz.TbTarih
    Friend WithEvents TbTarih5 As eyaz.TbTarih
    Friend WithEvents CB_ihracat As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
End Class
