<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SGruplar
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents G1 As System.Windows.Forms.ComboBox
    Public WithEvents G2 As System.Windows.Forms.ComboBox
    Public WithEvents G3 As System.Windows.Forms.ComboBox
    Public WithEvents G4 As System.Windows.Forms.ComboBox
    Friend WithEvents G3_1 As System.Windows.Forms.ComboBox
    Friend WithEvents G2_1 As System.Windows.Forms.ComboBox
    Friend WithEvents G4_1 As System.Windows.Forms.ComboBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.G1 = New System.Windows.Forms.ComboBox()
        Me.G2 = New System.Windows.Forms.ComboBox()
        Me.G3 = New System.Windows.Forms.ComboBox()
        Me.G4 = New System.Windows.Forms.ComboBox()
        Me.G3_1 = New System.Windows.Forms.ComboBox()
        Me.G2_1 = New System.Windows.Forms.ComboBox()
        Me.G4_1 = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Stok Grubu 1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Stok Grubu 2"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Stok Grubu 3"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Stok Grubu 4"
        '
        'G1
        '
        Me.G1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.G1.Location = New System.Drawing.Point(107, 2)
        Me.G1.Name = "G1"
        Me.G1.Size = New System.Drawing.Size(281, 24)
        Me.G1.TabIndex = 0
        '
        'G2
        '
        Me.G2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.G2.Location = New System.Drawing.Point(107, 26)
        Me.G2.Name = "G2"
        Me.G2.Size = New System.Drawing.Size(281, 24)
        Me.G2.TabIndex = 1
        '
        'G3
        '
        Me.G3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.G3.Location = New System.Drawing.Point(107, 50)
        Me.G3.Name = "G3"
        Me.G3.Size = New System.Drawing.Size(281, 24)
        Me.G3.TabIndex = 2
        '
        'G4
        '
        Me.G4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.G4.Location = New System.Drawing.Point(107, 74)
        Me.G4.Name = "G4"
        Me.G4.Size = New System.Drawing.Size(281, 24)
        Me.G4.TabIndex = 3
        '
        'G3_1
        '
        Me.G3_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.G3_1.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.G3_1.ItemHeight = 18
        Me.G3_1.Location = New System.Drawing.Point(92, 136)
        Me.G3_1.Name = "G3_1"
        Me.G3_1.Size = New System.Drawing.Size(52, 26)
        Me.G3_1.TabIndex = 98
        Me.G3_1.Visible = False
        '
        'G2_1
        '
        Me.G2_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.G2_1.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.G2_1.ItemHeight = 18
        Me.G2_1.Location = New System.Drawing.Point(92, 116)
        Me.G2_1.Name = "G2_1"
        Me.G2_1.Size = New System.Drawing.Size(52, 26)
        Me.G2_1.TabIndex = 97
        Me.G2_1.Visible = False
        '
        'G4_1
        '
        Me.G4_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.G4_1.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.G4_1.ItemHeight = 18
        Me.G4_1.Location = New System.Drawing.Point(92, 160)
        Me.G4_1.Name = "G4_1"
        Me.G4_1.Size = New System.Drawing.Size(52, 26)
        Me.G4_1.TabIndex = 99
        Me.G4_1.Visible = False
        '
        'SGruplar
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.G4_1)
        Me.Controls.Add(Me.G3_1)
        Me.Controls.Add(Me.G2_1)
        Me.Controls.Add(Me.G4)
        Me.Controls.Add(Me.G3)
        Me.Controls.Add(Me.G2)
        Me.Controls.Add(Me.G1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "SGruplar"
        Me.Size = New System.Drawing.Size(392, 104)
        Me.ResumeLayout(False)

    End Sub

End Class
