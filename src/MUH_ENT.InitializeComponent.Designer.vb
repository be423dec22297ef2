Partial Class MUH_ENT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MUH_ENT))
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.B8 = New DevExpress.XtraEditors.SimpleButton()
        Me.H8 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.B7 = New DevExpress.XtraEditors.SimpleButton()
        Me.H7 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.B6 = New DevExpress.XtraEditors.SimpleButton()
        Me.H6 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.B5 = New DevExpress.XtraEditors.SimpleButton()
        Me.H5 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.B4 = New DevExpress.XtraEditors.SimpleButton()
        Me.H4 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.B3 = New DevExpress.XtraEditors.SimpleButton()
        Me.H3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.B2 = New DevExpress.XtraEditors.SimpleButton()
        Me.H2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.B1 = New DevExpress.XtraEditors.SimpleButton()
        Me.H1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.B14 = New DevExpress.XtraEditors.SimpleButton()
        Me.H14 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.B13 = New DevExpress.XtraEditors.SimpleButton()
        Me.H13 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.B12 = New DevExpress.XtraEditors.SimpleButton()
        Me.H12 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.B11 = New DevExpress.XtraEditors.SimpleButton()
        Me.H11 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.B10 = New DevExpress.XtraEditors.SimpleButton()
        Me.H10 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.B9 = New DevExpress.XtraEditors.SimpleButton()
        Me.H9 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.B79 = New DevExpress.XtraEditors.SimpleButton()
        Me.H79 = New System.Windows.Forms.Label()
        Me.TextBox79 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.B78 = New DevExpress.XtraEditors.SimpleButton()
        Me.H78 = New System.Windows.Forms.Label()
        Me.TextBox78 = New System.Windows.Forms.TextBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.B43 = New DevExpress.XtraEditors.SimpleButton()
        Me.H43 = New System.Windows.Forms.Label()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.B44 = New DevExpress.XtraEditors.SimpleButton()
        Me.H44 = New System.Windows.Forms.Label()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.B40 = New DevExpress.XtraEditors.SimpleButton()
        Me.H40 = New System.Windows.Forms.Label()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.B41 = New DevExpress.XtraEditors.SimpleButton()
        Me.H41 = New System.Windows.Forms.Label()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.B37 = New DevExpress.XtraEditors.SimpleButton()
        Me.H37 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.B38 = New DevExpress.XtraEditors.SimpleButton()
        Me.H38 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.B34 = New DevExpress.XtraEditors.SimpleButton()
        Me.H34 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.B35 = New DevExpress.XtraEditors.SimpleButton()
        Me.H35 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.B31 = New DevExpress.XtraEditors.SimpleButton()
        Me.H31 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.B32 = New DevExpress.XtraEditors.SimpleButton()
        Me.H32 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.B28 = New DevExpress.XtraEditors.SimpleButton()
        Me.H28 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.B29 = New DevExpress.XtraEditors.SimpleButton()
        Me.H29 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.B25 = New DevExpress.XtraEditors.SimpleButton()
        Me.H25 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.B26 = New DevExpress.XtraEditors.SimpleButton()
        Me.H26 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.B22 = New DevExpress.XtraEditors.SimpleButton()
        Me.H22 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.B23 = New DevExpress.XtraEditors.SimpleButton()
        Me.H23 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.B19 = New DevExpress.XtraEditors.SimpleButton()
        Me.H19 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.B20 = New DevExpress.XtraEditors.SimpleButton()
        Me.H20 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.B17 = New DevExpress.XtraEditors.SimpleButton()
        Me.H17 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.B16 = New DevExpress.XtraEditors.SimpleButton()
        Me.H16 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.SimpleButton25 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.TextBox107 = New System.Windows.Forms.TextBox()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.B56 = New DevExpress.XtraEditors.SimpleButton()
        Me.H56 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox87 = New System.Windows.Forms.TextBox()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox86 = New System.Windows.Forms.TextBox()
        Me.B55 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.H55 = New System.Windows.Forms.Label()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.B54 = New DevExpress.XtraEditors.SimpleButton()
        Me.H54 = New System.Windows.Forms.Label()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.B53 = New DevExpress.XtraEditors.SimpleButton()
        Me.H53 = New System.Windows.Forms.Label()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.B52 = New DevExpress.XtraEditors.SimpleButton()
        Me.H52 = New System.Windows.Forms.Label()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.B51 = New DevExpress.XtraEditors.SimpleButton()
        Me.H51 = New System.Windows.Forms.Label()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.B50 = New DevExpress.XtraEditors.SimpleButton()
        Me.H50 = New System.Windows.Forms.Label()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.B49 = New DevExpress.XtraEditors.SimpleButton()
        Me.H49 = New System.Windows.Forms.Label()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.B48 = New DevExpress.XtraEditors.SimpleButton()
        Me.H48 = New System.Windows.Forms.Label()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.B47 = New DevExpress.XtraEditors.SimpleButton()
        Me.H47 = New System.Windows.Forms.Label()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.B46 = New DevExpress.XtraEditors.SimpleButton()
        Me.H46 = New System.Windows.Forms.Label()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.B45 = New DevExpress.XtraEditors.SimpleButton()
        Me.H45 = New System.Windows.Forms.Label()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.HL_LISTE4 = New GALBEREX.HL_LISTE()
        Me.HL_LISTE3 = New GALBEREX.HL_LISTE()
        Me.HL_LISTE2 = New GALBEREX.HL_LISTE()
        Me.HL_LISTE1 = New GALBEREX.HL_LISTE()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.B84 = New DevExpress.XtraEditors.SimpleButton()
        Me.H84 = New System.Windows.Forms.Label()
        Me.TextBox84 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.B83 = New DevExpress.XtraEditors.SimpleButton()
        Me.H83 = New System.Windows.Forms.Label()
        Me.TextBox83 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.B82 = New DevExpress.XtraEditors.SimpleButton()
        Me.H82 = New System.Windows.Forms.Label()
        Me.TextBox82 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.B70 = New DevExpress.XtraEditors.SimpleButton()
        Me.H70 = New System.Windows.Forms.Label()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.B62 = New DevExpress.XtraEditors.SimpleButton()
        Me.H62 = New System.Windows.Forms.Label()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.B61 = New DevExpress.XtraEditors.SimpleButton()
        Me.H61 = New System.Windows.Forms.Label()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.B60 = New DevExpress.XtraEditors.SimpleButton()
        Me.H60 = New System.Windows.Forms.Label()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.B59 = New DevExpress.XtraEditors.SimpleButton()
        Me.H59 = New System.Windows.Forms.Label()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.B58 = New DevExpress.XtraEditors.SimpleButton()
        Me.H58 = New System.Windows.Forms.Label()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.B57 = New DevExpress.XtraEditors.SimpleButton()
        Me.H57 = New System.Windows.Forms.Label()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.B81 = New DevExpress.XtraEditors.SimpleButton()
        Me.H81 = New System.Windows.Forms.Label()
        Me.TextBox81 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.B80 = New DevExpress.XtraEditors.SimpleButton()
        Me.H80 = New System.Windows.Forms.Label()
        Me.TextBox80 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.B69 = New DevExpress.XtraEditors.SimpleButton()
        Me.H69 = New System.Windows.Forms.Label()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.B68 = New DevExpress.XtraEditors.SimpleButton()
        Me.H68 = New System.Windows.Forms.Label()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.B67 = New DevExpress.XtraEditors.SimpleButton()
        Me.H67 = New System.Windows.Forms.Label()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.B66 = New DevExpress.XtraEditors.SimpleButton()
        Me.H66 = New System.Windows.Forms.Label()
        Me.TextBox66 = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.B65 = New DevExpress.XtraEditors.SimpleButton()
        Me.H65 = New System.Windows.Forms.Label()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.B64 = New DevExpress.XtraEditors.SimpleButton()
        Me.H64 = New System.Windows.Forms.Label()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.B63 = New DevExpress.XtraEditors.SimpleButton()
        Me.H63 = New System.Windows.Forms.Label()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.B74 = New DevExpress.XtraEditors.SimpleButton()
        Me.H74 = New System.Windows.Forms.Label()
        Me.TextBox74 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.B73 = New DevExpress.XtraEditors.SimpleButton()
        Me.H73 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.B72 = New DevExpress.XtraEditors.SimpleButton()
        Me.H72 = New System.Windows.Forms.Label()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.B71 = New DevExpress.XtraEditors.SimpleButton()
        Me.H71 = New System.Windows.Forms.Label()
        Me.TextBox72 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.MUH_L1 = New System.Windows.Forms.Label()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TextBox75 = New System.Windows.Forms.TextBox()
        Me.B77 = New DevExpress.XtraEditors.SimpleButton()
        Me.H77 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.B76 = New DevExpress.XtraEditors.SimpleButton()
        Me.H76 = New System.Windows.Forms.Label()
        Me.TextBox76 = New System.Windows.Forms.TextBox()
        Me.B75 = New DevExpress.XtraEditors.SimpleButton()
        Me.H75 = New System.Windows.Forms.Label()
        Me.TextBox77 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBox88 = New System.Windows.Forms.TextBox()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox89 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.SimpleButton18 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.TextBox100 = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.SimpleButton19 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.TextBox101 = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.SimpleButton16 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.TextBox98 = New System.Windows.Forms.TextBox()
        Me.SimpleButton17 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TextBox99 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.SimpleButton14 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TextBox96 = New System.Windows.Forms.TextBox()
        Me.SimpleButton15 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TextBox97 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.SimpleButton12 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TextBox94 = New System.Windows.Forms.TextBox()
        Me.SimpleButton13 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TextBox95 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox92 = New System.Windows.Forms.TextBox()
        Me.SimpleButton11 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox93 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextBox90 = New System.Windows.Forms.TextBox()
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox91 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.SimpleButton21 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TextBox103 = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.SimpleButton20 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.TextBox102 = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.SimpleButton22 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.TextBox104 = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.SimpleButton23 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.TextBox105 = New System.Windows.Forms.TextBox()
        Me.SimpleButton24 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.TextBox106 = New System.Windows.Forms.TextBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.SimpleButton30 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.TextBox112 = New System.Windows.Forms.TextBox()
        Me.SimpleButton31 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.TextBox113 = New System.Windows.Forms.TextBox()
        Me.SimpleButton32 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.TextBox114 = New System.Windows.Forms.TextBox()
        Me.SimpleButton33 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.TextBox115 = New System.Windows.Forms.TextBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox85 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton26 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.TextBox108 = New System.Windows.Forms.TextBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.ImageOptions.Image = CType(resources.GetObject("B_CIK.ImageOptions.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(916, 4)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(118, 36)
        Me.B_CIK.TabIndex = 11
        Me.B_CIK.Tag = "0"
        Me.B_CIK.Text = "&Cıkış"
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_KAYIT.Appearance.Options.UseForeColor = True
        Me.B_KAYIT.ImageOptions.Image = CType(resources.GetObject("B_KAYIT.ImageOptions.Image"), System.Drawing.Image)
        Me.B_KAYIT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_KAYIT.Location = New System.Drawing.Point(4, 4)
        Me.B_KAYIT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYIT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(118, 36)
        Me.B_KAYIT.TabIndex = 10
        Me.B_KAYIT.Text = "&Kaydet"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1038, 444)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.B8)
        Me.TabPage1.Controls.Add(Me.H8)
        Me.TabPage1.Controls.Add(Me.TextBox8)
        Me.TabPage1.Controls.Add(Me.B7)
        Me.TabPage1.Controls.Add(Me.H7)
        Me.TabPage1.Controls.Add(Me.TextBox7)
        Me.TabPage1.Controls.Add(Me.B6)
        Me.TabPage1.Controls.Add(Me.H6)
        Me.TabPage1.Controls.Add(Me.TextBox6)
        Me.TabPage1.Controls.Add(Me.B5)
        Me.TabPage1.Controls.Add(Me.H5)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.B4)
        Me.TabPage1.Controls.Add(Me.H4)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.B3)
        Me.TabPage1.Controls.Add(Me.H3)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.B2)
        Me.TabPage1.Controls.Add(Me.H2)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.B1)
        Me.TabPage1.Controls.Add(Me.H1)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1030, 418)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Alım Satım Tanımları"
        '
        'B8
        '
        Me.B8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B8.Appearance.Options.UseForeColor = True
        Me.B8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B8.Location = New System.Drawing.Point(248, 280)
        Me.B8.LookAndFeel.SkinName = "Lilian"
        Me.B8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B8.Name = "B8"
        Me.B8.Size = New System.Drawing.Size(28, 19)
        Me.B8.TabIndex = 77
        Me.B8.Text = "..."
        '
        'H8
        '
        Me.H8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H8.Location = New System.Drawing.Point(284, 280)
        Me.H8.Name = "H8"
        Me.H8.Size = New System.Drawing.Size(721, 23)
        Me.H8.TabIndex = 32
        '
        'TextBox8
        '
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(148, 280)
        Me.TextBox8.MaxLength = 30
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(100, 21)
        Me.TextBox8.TabIndex = 8
        '
        'B7
        '
        Me.B7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B7.Appearance.Options.UseForeColor = True
        Me.B7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B7.Location = New System.Drawing.Point(248, 252)
        Me.B7.LookAndFeel.SkinName = "Lilian"
        Me.B7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B7.Name = "B7"
        Me.B7.Size = New System.Drawing.Size(28, 19)
        Me.B7.TabIndex = 76
        Me.B7.Text = "..."
        '
        'H7
        '
        Me.H7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H7.Location = New System.Drawing.Point(284, 252)
        Me.H7.Name = "H7"
        Me.H7.Size = New System.Drawing.Size(721, 23)
        Me.H7.TabIndex = 29
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(148, 252)
        Me.TextBox7.MaxLength = 30
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(100, 21)
        Me.TextBox7.TabIndex = 7
        '
        'B6
        '
        Me.B6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B6.Appearance.Options.UseForeColor = True
        Me.B6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B6.Location = New System.Drawing.Point(248, 224)
        Me.B6.LookAndFeel.SkinName = "Lilian"
        Me.B6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B6.Name = "B6"
        Me.B6.Size = New System.Drawing.Size(28, 19)
        Me.B6.TabIndex = 75
        Me.B6.Text = "..."
        '
        'H6
        '
        Me.H6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H6.Location = New System.Drawing.Point(284, 224)
        Me.H6.Name = "H6"
        Me.H6.Size = New System.Drawing.Size(721, 23)
        Me.H6.TabIndex = 26
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(148, 224)
        Me.TextBox6.MaxLength = 30
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(100, 21)
        Me.TextBox6.TabIndex = 6
        '
        'B5
        '
        Me.B5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B5.Appearance.Options.UseForeColor = True
        Me.B5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B5.Location = New System.Drawing.Point(248, 196)
        Me.B5.LookAndFeel.SkinName = "Lilian"
        Me.B5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B5.Name = "B5"
        Me.B5.Size = New System.Drawing.Size(28, 19)
        Me.B5.TabIndex = 74
        Me.B5.Text = "..."
        '
        'H5
        '
        Me.H5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H5.Location = New System.Drawing.Point(284, 196)
        Me.H5.Name = "H5"
        Me.H5.Size = New System.Drawing.Size(721, 23)
        Me.H5.TabIndex = 23
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(148, 196)
        Me.TextBox5.MaxLength = 30
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(100, 21)
        Me.TextBox5.TabIndex = 5
        '
        'B4
        '
        Me.B4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B4.Appearance.Options.UseForeColor = True
        Me.B4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B4.Location = New System.Drawing.Point(248, 116)
        Me.B4.LookAndFeel.SkinName = "Lilian"
        Me.B4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B4.Name = "B4"
        Me.B4.Size = New System.Drawing.Size(28, 19)
        Me.B4.TabIndex = 73
        Me.B4.Text = "..."
        '
        'H4
        '
        Me.H4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H4.Location = New System.Drawing.Point(284, 116)
        Me.H4.Name = "H4"
        Me.H4.Size = New System.Drawing.Size(721, 23)
        Me.H4.TabIndex = 20
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(148, 116)
        Me.TextBox4.MaxLength = 30
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(100, 21)
        Me.TextBox4.TabIndex = 4
        '
        'B3
        '
        Me.B3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B3.Appearance.Options.UseForeColor = True
        Me.B3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B3.Location = New System.Drawing.Point(248, 88)
        Me.B3.LookAndFeel.SkinName = "Lilian"
        Me.B3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B3.Name = "B3"
        Me.B3.Size = New System.Drawing.Size(28, 19)
        Me.B3.TabIndex = 72
        Me.B3.Text = "..."
        '
        'H3
        '
        Me.H3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H3.Location = New System.Drawing.Point(284, 88)
        Me.H3.Name = "H3"
        Me.H3.Size = New System.Drawing.Size(721, 23)
        Me.H3.TabIndex = 17
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(148, 88)
        Me.TextBox3.MaxLength = 30
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 21)
        Me.TextBox3.TabIndex = 3
        '
        'B2
        '
        Me.B2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B2.Appearance.Options.UseForeColor = True
        Me.B2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B2.Location = New System.Drawing.Point(248, 60)
        Me.B2.LookAndFeel.SkinName = "Lilian"
        Me.B2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B2.Name = "B2"
        Me.B2.Size = New System.Drawing.Size(28, 19)
        Me.B2.TabIndex = 71
        Me.B2.Text = "..."
        '
        'H2
        '
        Me.H2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H2.Location = New System.Drawing.Point(284, 60)
        Me.H2.Name = "H2"
        Me.H2.Size = New System.Drawing.Size(721, 23)
        Me.H2.TabIndex = 14
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(148, 60)
        Me.TextBox2.MaxLength = 30
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 21)
        Me.TextBox2.TabIndex = 2
        '
        'B1
        '
        Me.B1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B1.Appearance.Options.UseForeColor = True
        Me.B1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B1.Location = New System.Drawing.Point(248, 32)
        Me.B1.LookAndFeel.SkinName = "Lilian"
        Me.B1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B1.Name = "B1"
        Me.B1.Size = New System.Drawing.Size(28, 19)
        Me.B1.TabIndex = 70
        Me.B1.Text = "..."
        '
        'H1
        '
        Me.H1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H1.Location = New System.Drawing.Point(284, 32)
        Me.H1.Name = "H1"
        Me.H1.Size = New System.Drawing.Size(721, 23)
        Me.H1.TabIndex = 11
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(148, 32)
        Me.TextBox1.MaxLength = 30
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 21)
        Me.TextBox1.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(24, 280)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 23)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Vade Farkları"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(24, 252)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 23)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Masraflar"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(24, 224)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 23)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Hizmetler"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(24, 196)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 23)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "İndirimler"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(24, 116)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 23)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Vade Farkları"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 23)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Masraflar"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 23)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Hizmetler"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 23)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "İndirimler"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 172)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(997, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Satışlar"
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(997, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Alışlar"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.B14)
        Me.TabPage2.Controls.Add(Me.H14)
        Me.TabPage2.Controls.Add(Me.TextBox14)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.B13)
        Me.TabPage2.Controls.Add(Me.H13)
        Me.TabPage2.Controls.Add(Me.TextBox13)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.B12)
        Me.TabPage2.Controls.Add(Me.H12)
        Me.TabPage2.Controls.Add(Me.TextBox12)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.B11)
        Me.TabPage2.Controls.Add(Me.H11)
        Me.TabPage2.Controls.Add(Me.TextBox11)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.B10)
        Me.TabPage2.Controls.Add(Me.H10)
        Me.TabPage2.Controls.Add(Me.TextBox10)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.B9)
        Me.TabPage2.Controls.Add(Me.H9)
        Me.TabPage2.Controls.Add(Me.TextBox9)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1030, 418)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Kasa"
        '
        'B14
        '
        Me.B14.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B14.Appearance.Options.UseForeColor = True
        Me.B14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B14.Location = New System.Drawing.Point(240, 216)
        Me.B14.LookAndFeel.SkinName = "Lilian"
        Me.B14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B14.Name = "B14"
        Me.B14.Size = New System.Drawing.Size(28, 19)
        Me.B14.TabIndex = 83
        Me.B14.Text = "..."
        Me.B14.Visible = False
        '
        'H14
        '
        Me.H14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H14.Location = New System.Drawing.Point(276, 216)
        Me.H14.Name = "H14"
        Me.H14.Size = New System.Drawing.Size(718, 23)
        Me.H14.TabIndex = 56
        Me.H14.Visible = False
        '
        'TextBox14
        '
        Me.TextBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox14.Location = New System.Drawing.Point(140, 216)
        Me.TextBox14.MaxLength = 30
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(100, 21)
        Me.TextBox14.TabIndex = 14
        Me.TextBox14.Visible = False
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(16, 216)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 23)
        Me.Label30.TabIndex = 54
        Me.Label30.Text = "Fon Payı Hesabı"
        Me.Label30.Visible = False
        '
        'B13
        '
        Me.B13.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B13.Appearance.Options.UseForeColor = True
        Me.B13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B13.Location = New System.Drawing.Point(240, 184)
        Me.B13.LookAndFeel.SkinName = "Lilian"
        Me.B13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B13.Name = "B13"
        Me.B13.Size = New System.Drawing.Size(28, 19)
        Me.B13.TabIndex = 82
        Me.B13.Text = "..."
        Me.B13.Visible = False
        '
        'H13
        '
        Me.H13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H13.Location = New System.Drawing.Point(276, 184)
        Me.H13.Name = "H13"
        Me.H13.Size = New System.Drawing.Size(718, 23)
        Me.H13.TabIndex = 52
        Me.H13.Visible = False
        '
        'TextBox13
        '
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(140, 184)
        Me.TextBox13.MaxLength = 30
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(100, 21)
        Me.TextBox13.TabIndex = 13
        Me.TextBox13.Visible = False
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(16, 184)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 23)
        Me.Label28.TabIndex = 50
        Me.Label28.Text = "KDV Hesabı"
        Me.Label28.Visible = False
        '
        'B12
        '
        Me.B12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B12.Appearance.Options.UseForeColor = True
        Me.B12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B12.Location = New System.Drawing.Point(240, 152)
        Me.B12.LookAndFeel.SkinName = "Lilian"
        Me.B12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B12.Name = "B12"
        Me.B12.Size = New System.Drawing.Size(28, 19)
        Me.B12.TabIndex = 81
        Me.B12.Text = "..."
        Me.B12.Visible = False
        '
        'H12
        '
        Me.H12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H12.Location = New System.Drawing.Point(276, 152)
        Me.H12.Name = "H12"
        Me.H12.Size = New System.Drawing.Size(718, 23)
        Me.H12.TabIndex = 48
        Me.H12.Visible = False
        '
        'TextBox12
        '
        Me.TextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(140, 152)
        Me.TextBox12.MaxLength = 30
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(100, 21)
        Me.TextBox12.TabIndex = 12
        Me.TextBox12.Visible = False
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(16, 152)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 23)
        Me.Label26.TabIndex = 46
        Me.Label26.Text = "Masraf Hesabı (Hiz.)"
        Me.Label26.Visible = False
        '
        'B11
        '
        Me.B11.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B11.Appearance.Options.UseForeColor = True
        Me.B11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B11.Location = New System.Drawing.Point(240, 120)
        Me.B11.LookAndFeel.SkinName = "Lilian"
        Me.B11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B11.Name = "B11"
        Me.B11.Size = New System.Drawing.Size(28, 19)
        Me.B11.TabIndex = 80
        Me.B11.Text = "..."
        Me.B11.Visible = False
        '
        'H11
        '
        Me.H11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H11.Location = New System.Drawing.Point(276, 120)
        Me.H11.Name = "H11"
        Me.H11.Size = New System.Drawing.Size(718, 23)
        Me.H11.TabIndex = 44
        Me.H11.Visible = False
        '
        'TextBox11
        '
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(140, 120)
        Me.TextBox11.MaxLength = 30
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(100, 21)
        Me.TextBox11.TabIndex = 11
        Me.TextBox11.Visible = False
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(16, 120)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 23)
        Me.Label24.TabIndex = 42
        Me.Label24.Text = "Masraf Hesabı (Mal)"
        Me.Label24.Visible = False
        '
        'B10
        '
        Me.B10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B10.Appearance.Options.UseForeColor = True
        Me.B10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B10.Location = New System.Drawing.Point(240, 88)
        Me.B10.LookAndFeel.SkinName = "Lilian"
        Me.B10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B10.Name = "B10"
        Me.B10.Size = New System.Drawing.Size(28, 19)
        Me.B10.TabIndex = 79
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
