Partial Class Ana
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents MenuItem356 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem357 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem220 As System.Windows.Forms.ToolStripMenuItem
End Class
