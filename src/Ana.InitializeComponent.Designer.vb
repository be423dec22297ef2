Partial Class Ana
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ana))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.MESAJVAR = New System.Windows.Forms.PictureBox()
        Me.LinkLabel31 = New System.Windows.Forms.LinkLabel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.dil_bayrak = New System.Windows.Forms.PictureBox()
        Me.LinkLabel33 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel35 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel30 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.L_USER_ADI = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button15 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button14 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button13 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.Panel()
        Me.PB_AC = New System.Windows.Forms.PictureBox()
        Me.NavBarControl1 = New DevExpress.XtraNavBar.NavBarControl()
        Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PB_KAPA = New System.Windows.Forms.PictureBox()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.Button16 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button17 = New DevExpress.XtraEditors.SimpleButton()
        Me.Bayraklar = New System.Windows.Forms.ImageList(Me.components)
        Me.Ana_Menu = New System.Windows.Forms.MenuStrip()
        Me.MenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem64 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem305 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem354 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem306 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem65 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem87 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem169 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem88 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem80 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem141 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem314 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem152 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem32 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem101 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem102 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem268 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem269 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem270 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem351 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem366 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem63 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem139 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem271 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem329 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem330 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem309 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem310 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem311 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem312 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem313 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem61 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem90 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem319 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem263 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem89 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem264 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem262 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem91 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem92 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem157 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem318 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem94 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem130 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem151 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem194 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem75 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem76 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem78 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem138 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem321 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem320 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem128 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem143 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem150 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem132 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem137 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem34 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem188 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem222 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem187 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem201 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem322 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem220 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem233 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem236 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem235 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem237 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem238 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem239 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem240 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem307 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem315 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem316 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem97 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem211 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem212 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem209 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem210 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem213 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem341 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem98 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem361 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem164 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem161 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem162 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem163 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem180 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem53 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem178 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem335 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem336 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem337 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem133 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem119 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem256 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem165 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem149 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem148 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem134 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem118 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem166 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem129 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem135 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem202 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem207 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem258 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem359 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem123 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem124 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem167 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem125 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem131 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem168 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem126 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem181 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem182 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem259 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem203 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem260 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem261 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem140 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem323 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem324 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem340 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem79 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem62 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem184 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem244 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem331 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem332 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem59 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem249 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem250 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem229 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem325 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem252 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem254 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem255 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem342 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem108 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem31 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem81 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem82 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem159 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem160 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem224 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem362 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem35 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem103 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem104 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem183 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem241 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem246 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem60 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem43 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem190 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem191 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem136 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem40 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem68 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem145 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem170 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem146 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem44 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem171 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem158 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem195 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem226 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem231 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem267 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem57 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem142 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem67 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem185 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem186 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem200 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem227 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem242 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem245 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem350 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem357 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem360 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem69 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem338 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem339 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem70 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem334 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem71 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem248 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem147 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem358 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem83 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem352 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem353 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem84 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem85 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem86 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem192 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem228 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem234 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem105 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem356 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem364 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem58 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem72 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem95 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem74 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem77 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem112 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem113 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem114 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem363 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem96 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem368 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem121 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem122 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem107 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem110 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem120 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem111 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem52 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem127 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem196 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem243 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem308 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem46 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem56 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem39 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem51 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem54 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem93 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem55 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem317 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem48 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem49 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem47 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem193 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem208 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem218 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem223 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem251 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem253 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem36 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem37 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem38 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem173 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem176 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem177 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem175 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem179 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem174 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem172 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem117 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem73 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem144 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem189 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem204 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem205 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem206 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem216 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem217 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem219 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem221 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem225 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem230 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem232 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem247 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem257 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem265 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem333 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem42 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem41 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem369 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem66 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem115 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem116 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem45 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem266 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem300 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem301 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem302 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem303 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem304 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.YukarıdaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AşağıdaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Panel3.SuspendLayout()
        CType(Me.MESAJVAR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dil_bayrak, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.PictureBox1.SuspendLayout()
        CType(Me.PB_AC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_KAPA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Ana_Menu.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.LinkLabel2)
        Me.Panel3.Controls.Add(Me.MESAJVAR)
        Me.Panel3.Controls.Add(Me.LinkLabel31)
        Me.Panel3.Controls.Add(Me.CheckBox1)
        Me.Panel3.Controls.Add(Me.dil_bayrak)
        Me.Panel3.Controls.Add(Me.LinkLabel33)
        Me.Panel3.Controls.Add(Me.LinkLabel35)
        Me.Panel3.Controls.Add(Me.LinkLabel30)
        Me.Panel3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel3.Name = "Panel3"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.LinkLabel2, "LinkLabel2")
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Green
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.TabStop = True
        '
        'MESAJVAR
        '
        resources.ApplyResources(Me.MESAJVAR, "MESAJVAR")
        Me.MESAJVAR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MESAJVAR.Name = "MESAJVAR"
        Me.MESAJVAR.TabStop = False
        '
        'LinkLabel31
        '
        Me.LinkLabel31.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.LinkLabel31, "LinkLabel31")
        Me.LinkLabel31.LinkColor = System.Drawing.Color.Green
        Me.LinkLabel31.Name = "LinkLabel31"
        Me.LinkLabel31.TabStop = True
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Name = "CheckBox1"
        '
        'dil_bayrak
        '
        resources.ApplyResources(Me.dil_bayrak, "dil_bayrak")
        Me.dil_bayrak.Name = "dil_bayrak"
        Me.dil_bayrak.TabStop = False
        '
        'LinkLabel33
        '
        resources.ApplyResources(Me.LinkLabel33, "LinkLabel33")
        Me.LinkLabel33.Name = "LinkLabel33"
        Me.LinkLabel33.TabStop = True
        Me.LinkLabel33.UseCompatibleTextRendering = True
        '
        'LinkLabel35
        '
        Me.LinkLabel35.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.LinkLabel35, "LinkLabel35")
        Me.LinkLabel35.LinkColor = System.Drawing.Color.Green
        Me.LinkLabel35.Name = "LinkLabel35"
        Me.LinkLabel35.TabStop = True
        '
        'LinkLabel30
        '
        Me.LinkLabel30.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.LinkLabel30, "LinkLabel30")
        Me.LinkLabel30.LinkColor = System.Drawing.Color.Green
        Me.LinkLabel30.Name = "LinkLabel30"
        Me.LinkLabel30.TabStop = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.L_USER_ADI)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Button15)
        Me.Panel4.Controls.Add(Me.Button14)
        Me.Panel4.Controls.Add(Me.Button13)
        Me.Panel4.Controls.Add(Me.Button12)
        Me.Panel4.Controls.Add(Me.Button11)
        Me.Panel4.Controls.Add(Me.Button10)
        Me.Panel4.Controls.Add(Me.Button9)
        Me.Panel4.Controls.Add(Me.Button8)
        Me.Panel4.Controls.Add(Me.Button7)
        Me.Panel4.Controls.Add(Me.Button6)
        Me.Panel4.Controls.Add(Me.Button5)
        Me.Panel4.Controls.Add(Me.Button4)
        Me.Panel4.Controls.Add(Me.Button3)
        Me.Panel4.Controls.Add(Me.Button2)
        Me.Panel4.Controls.Add(Me.Button1)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Name = "Label1"
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Name = "Label5"
        '
        'L_USER_ADI
        '
        resources.ApplyResources(Me.L_USER_ADI, "L_USER_ADI")
        Me.L_USER_ADI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_USER_ADI.ForeColor = System.Drawing.Color.Red
        Me.L_USER_ADI.Name = "L_USER_ADI"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Button15
        '
        Me.Button15.Appearance.Font = CType(resources.GetObject("Button15.Appearance.Font"), System.Drawing.Font)
        Me.Button15.Appearance.Options.UseFont = True
        Me.Button15.ImageOptions.Image = CType(resources.GetObject("Button15.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button15, "Button15")
        Me.Button15.LookAndFeel.SkinName = "Lilian"
        Me.Button15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button15.Name = "Button15"
        '
        'Button14
        '
        Me.Button14.Appearance.Font = CType(resources.GetObject("Button14.Appearance.Font"), System.Drawing.Font)
        Me.Button14.Appearance.Options.UseFont = True
        Me.Button14.ImageOptions.Image = CType(resources.GetObject("Button14.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button14, "Button14")
        Me.Button14.LookAndFeel.SkinName = "Lilian"
        Me.Button14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button14.Name = "Button14"
        '
        'Button13
        '
        Me.Button13.Appearance.Font = CType(resources.GetObject("Button13.Appearance.Font"), System.Drawing.Font)
        Me.Button13.Appearance.Options.UseFont = True
        Me.Button13.ImageOptions.Image = CType(resources.GetObject("Button13.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button13, "Button13")
        Me.Button13.LookAndFeel.SkinName = "Lilian"
        Me.Button13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button13.Name = "Button13"
        '
        'Button12
        '
        Me.Button12.Appearance.Font = CType(resources.GetObject("Button12.Appearance.Font"), System.Drawing.Font)
        Me.Button12.Appearance.Options.UseFont = True
        Me.Button12.ImageOptions.Image = CType(resources.GetObject("Button12.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button12, "Button12")
        Me.Button12.LookAndFeel.SkinName = "Lilian"
        Me.Button12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button12.Name = "Button12"
        '
        'Button11
        '
        Me.Button11.Appearance.Font = CType(resources.GetObject("Button11.Appearance.Font"), System.Drawing.Font)
        Me.Button11.Appearance.Options.UseFont = True
        Me.Button11.ImageOptions.Image = CType(resources.GetObject("Button11.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button11, "Button11")
        Me.Button11.LookAndFeel.SkinName = "Lilian"
        Me.Button11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button11.Name = "Button11"
        '
        'Button10
        '
        Me.Button10.Appearance.Font = CType(resources.GetObject("Button10.Appearance.Font"), System.Drawing.Font)
        Me.Button10.Appearance.Options.UseFont = True
        Me.Button10.ImageOptions.Image = CType(resources.GetObject("Button10.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.LookAndFeel.SkinName = "Lilian"
        Me.Button10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button10.Name = "Button10"
        '
        'Button9
        '
        Me.Button9.Appearance.Font = CType(resources.GetObject("Button9.Appearance.Font"), System.Drawing.Font)
        Me.Button9.Appearance.Options.UseFont = True
        Me.Button9.ImageOptions.Image = CType(resources.GetObject("Button9.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.LookAndFeel.SkinName = "Lilian"
        Me.Button9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button9.Name = "Button9"
        '
        'Button8
        '
        Me.Button8.Appearance.Font = CType(resources.GetObject("Button8.Appearance.Font"), System.Drawing.Font)
        Me.Button8.Appearance.Options.UseFont = True
        Me.Button8.ImageOptions.Image = CType(resources.GetObject("Button8.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        '
        'Button7
        '
        Me.Button7.Appearance.Font = CType(resources.GetObject("Button7.Appearance.Font"), System.Drawing.Font)
        Me.Button7.Appearance.Options.UseFont = True
        Me.Button7.ImageOptions.Image = CType(resources.GetObject("Button7.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        '
        'Button6
        '
        Me.Button6.Appearance.Font = CType(resources.GetObject("Button6.Appearance.Font"), System.Drawing.Font)
        Me.Button6.Appearance.Options.UseFont = True
        Me.Button6.ImageOptions.Image = CType(resources.GetObject("Button6.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        '
        'Button5
        '
        Me.Button5.Appearance.Font = CType(resources.GetObject("Button5.Appearance.Font"), System.Drawing.Font)
        Me.Button5.Appearance.Options.UseFont = True
        Me.Button5.ImageOptions.Image = CType(resources.GetObject("Button5.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        '
        'Button4
        '
        Me.Button4.Appearance.Font = CType(resources.GetObject("Button4.Appearance.Font"), System.Drawing.Font)
        Me.Button4.Appearance.Options.UseFont = True
        Me.Button4.ImageOptions.Image = CType(resources.GetObject("Button4.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        '
        'Button3
        '
        Me.Button3.Appearance.Font = CType(resources.GetObject("Button3.Appearance.Font"), System.Drawing.Font)
        Me.Button3.Appearance.Options.UseFont = True
        Me.Button3.ImageOptions.Image = CType(resources.GetObject("Button3.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        '
        'Button2
        '
        Me.Button2.Appearance.Font = CType(resources.GetObject("Button2.Appearance.Font"), System.Drawing.Font)
        Me.Button2.Appearance.Options.UseFont = True
        Me.Button2.ImageOptions.Image = CType(resources.GetObject("Button2.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        '
        'Button1
        '
        Me.Button1.Appearance.Font = CType(resources.GetObject("Button1.Appearance.Font"), System.Drawing.Font)
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.ImageOptions.Image = CType(resources.GetObject("Button1.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PictureBox1.Controls.Add(Me.PB_AC)
        Me.PictureBox1.Controls.Add(Me.NavBarControl1)
        Me.PictureBox1.Controls.Add(Me.Panel3)
        Me.PictureBox1.Controls.Add(Me.PB_KAPA)
        Me.PictureBox1.Controls.Add(Me.LinkLabel1)
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        '
        'PB_AC
        '
        Me.PB_AC.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.PB_AC, "PB_AC")
        Me.PB_AC.Name = "PB_AC"
        Me.PB_AC.TabStop = False
        '
        'NavBarControl1
        '
        resources.ApplyResources(Me.NavBarControl1, "NavBarControl1")
        Me.NavBarControl1.LargeImages = Me.imageList1
        Me.NavBarControl1.LookAndFeel.SkinName = "Money Twins"
        Me.NavBarControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.NavBarControl1.Name = "NavBarControl1"
        Me.NavBarControl1.OptionsNavPane.ExpandedWidth = CType(resources.GetObject("resource.ExpandedWidth"), Integer)
        '
        'imageList1
        '
        Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.imageList1.Images.SetKeyName(0, "anahtar.ico")
        Me.imageList1.Images.SetKeyName(1, "app.ico")
        Me.imageList1.Images.SetKeyName(2, "ara.ico")
        Me.imageList1.Images.SetKeyName(3, "asa.ICO")
        Me.imageList1.Images.SetKeyName(4, "ayar.ico")
        Me.imageList1.Images.SetKeyName(5, "ayar2.ico")
        Me.imageList1.Images.SetKeyName(6, "ayarlar.ico")
        Me.imageList1.Images.SetKeyName(7, "bagkes.ico")
        Me.imageList1.Images.SetKeyName(8, "baglan.ico")
        Me.imageList1.Images.SetKeyName(9, "barkod.ICO")
        Me.imageList1.Images.SetKeyName(10, "basla.ico")
        Me.imageList1.Images.SetKeyName(11, "cikis.ICO")
        Me.imageList1.Images.SetKeyName(12, "db.ico")
        Me.imageList1.Images.SetKeyName(13, "dbs.ico")
        Me.imageList1.Images.SetKeyName(14, "devam.ico")
        Me.imageList1.Images.SetKeyName(15, "document.ico")
        Me.imageList1.Images.SetKeyName(16, "duzelt.ico")
        Me.imageList1.Images.SetKeyName(17, "ekle.ico")
        Me.imageList1.Images.SetKeyName(18, "error.ico")
        Me.imageList1.Images.SetKeyName(19, "exit.ico")
        Me.imageList1.Images.SetKeyName(20, "fax.ico")
        Me.imageList1.Images.SetKeyName(21, "folderopen.ico")
        Me.imageList1.Images.SetKeyName(22, "fonfont.ico")
        Me.imageList1.Images.SetKeyName(23, "GenericMusicDoc.ico")
        Me.imageList1.Images.SetKeyName(24, "help.ico")
        Me.imageList1.Images.SetKeyName(25, "helpdoc.ico")
        Me.imageList1.Images.SetKeyName(26, "imageList1.Images2.ico")
        Me.imageList1.Images.SetKeyName(27, "incele.ico")
        Me.imageList1.Images.SetKeyName(28, "kaydet.ICO")
        Me.imageList1.Images.SetKeyName(29, "kes.ico")
        Me.imageList1.Images.SetKeyName(30, "kilit.ico")
        Me.imageList1.Images.SetKeyName(31, "kopyala.ico")
        Me.imageList1.Images.SetKeyName(32, "liste.ico")
        Me.imageList1.Images.SetKeyName(33, "logo.ico")
        Me.imageList1.Images.SetKeyName(34, "netfol.ico")
        Me.imageList1.Images.SetKeyName(35, "otheroptions.ico")
        Me.imageList1.Images.SetKeyName(36, "pda.ico")
        Me.imageList1.Images.SetKeyName(37, "question.ico")
        Me.imageList1.Images.SetKeyName(38, "rapor.ico")
        Me.imageList1.Images.SetKeyName(39, "rc_bitmap.ico")
        Me.imageList1.Images.SetKeyName(40, "rc_html.ico")
        Me.imageList1.Images.SetKeyName(41, "rc_tif.ico")
        Me.imageList1.Images.SetKeyName(42, "sec.ICO")
        Me.imageList1.Images.SetKeyName(43, "services.ico")
        Me.imageList1.Images.SetKeyName(44, "ses.ico")
        Me.imageList1.Images.SetKeyName(45, "setup.ico")
        Me.imageList1.Images.SetKeyName(46, "sharedocuments.ico")
        Me.imageList1.Images.SetKeyName(47, "sil.ico")
        Me.imageList1.Images.SetKeyName(48, "sil2.ico")
        Me.imageList1.Images.SetKeyName(49, "sola.ICO")
        Me.imageList1.Images.SetKeyName(50, "temizle.ico")
        Me.imageList1.Images.SetKeyName(51, "user.ico")
        Me.imageList1.Images.SetKeyName(52, "users.ico")
        Me.imageList1.Images.SetKeyName(53, "uyar.ico")
        Me.imageList1.Images.SetKeyName(54, "yapistir.ico")
        Me.imageList1.Images.SetKeyName(55, "yenidosya.ico")
        Me.imageList1.Images.SetKeyName(56, "yenile.ico")
        '
        'PB_KAPA
        '
        resources.ApplyResources(Me.PB_KAPA, "PB_KAPA")
        Me.PB_KAPA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PB_KAPA.Name = "PB_KAPA"
        Me.PB_KAPA.TabStop = False
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.Splitter1, "Splitter1")
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'Splitter2
        '
        resources.ApplyResources(Me.Splitter2, "Splitter2")
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.TabStop = False
        '
        'Button16
        '
        resources.ApplyResources(Me.Button16, "Button16")
        Me.Button16.LookAndFeel.SkinName = "Lilian"
        Me.Button16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button16.Name = "Button16"
        '
        'Button17
        '
        resources.ApplyResources(Me.Button17, "Button17")
        Me.Button17.LookAndFeel.SkinName = "Lilian"
        Me.Button17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button17.Name = "Button17"
        '
        'Bayraklar
        '
        Me.Bayraklar.ImageStream = CType(resources.GetObject("Bayraklar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Bayraklar.TransparentColor = System.Drawing.Color.Transparent
        Me.Bayraklar.Images.SetKeyName(0, "almanca.jpg")
        Me.Bayraklar.Images.SetKeyName(1, "arapca.jpg")
        Me.Bayraklar.Images.SetKeyName(2, "azerice.jpg")
        Me.Bayraklar.Images.SetKeyName(3, "çin.jpg")
        Me.Bayraklar.Images.SetKeyName(4, "fıransızca.jpg")
        Me.Bayraklar.Images.SetKeyName(5, "hollanda.jpg")
        Me.Bayraklar.Images.SetKeyName(6, "ingilizce.jpg")
        Me.Bayraklar.Images.SetKeyName(7, "ingiltere.jpg")
        Me.Bayraklar.Images.SetKeyName(8, "iran_farsca.jpg")
        Me.Bayraklar.Images.SetKeyName(9, "ispanya.jpg")
        Me.Bayraklar.Images.SetKeyName(10, "italya.jpg")
        Me.Bayraklar.Images.SetKeyName(11, "japonca.jpg")
        Me.Bayraklar.Images.SetKeyName(12, "rusça.jpg")
        Me.Bayraklar.Images.SetKeyName(13, "sudi_arap.jpg")
        Me.Bayraklar.Images.SetKeyName(14, "türkçe.jpg")
        '
        'Ana_Menu
        '
        resources.ApplyResources(Me.Ana_Menu, "Ana_Menu")
        Me.Ana_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem40, Me.MenuItem46, Me.MenuItem36, Me.MenuItem42, Me.MenuItem266, Me.MenuItem300})
        Me.Ana_Menu.MdiWindowListItem = Me.MenuItem300
        Me.Ana_Menu.Name = "Ana_Menu"
        '
        'MenuItem1
        '
        Me.MenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem4, Me.MenuItem64, Me.MenuItem3, Me.MenuItem305, Me.MenuItem7, Me.MenuItem65, Me.MenuItem8, Me.MenuItem22, Me.MenuItem63, Me.MenuItem139, Me.MenuItem271, Me.MenuItem329, Me.MenuItem309, Me.MenuItem61, Me.MenuItem90, Me.MenuItem220, Me.MenuItem233, Me.MenuItem236, Me.MenuItem235, Me.MenuItem307})
        Me.MenuItem1.Name = "MenuItem1"
        resources.ApplyResources(Me.MenuItem1, "MenuItem1")
        Me.MenuItem1.Tag = "MenuItem1"
        '
        'MenuItem4
        '
        Me.MenuItem4.Name = "MenuItem4"
        resources.ApplyResources(Me.MenuItem4, "MenuItem4")
        Me.MenuItem4.Tag = "MenuItem4"
        '
        'MenuItem64
        '
        Me.MenuItem64.Name = "MenuItem64"
        resources.ApplyResources(Me.MenuItem64, "MenuItem64")
        Me.MenuItem64.Tag = "MenuItem64"
        '
        'MenuItem3
        '
        Me.MenuItem3.Name = "MenuItem3"
        resources.ApplyResources(Me.MenuItem3, "MenuItem3")
        Me.MenuItem3.Tag = "MenuItem3"
        '
        'MenuItem305
        '
        Me.MenuItem305.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem354, Me.MenuItem306, Me.MenuItem5})
        Me.MenuItem305.Name = "MenuItem305"
        resources.ApplyResources(Me.MenuItem305, "MenuItem305")
        Me.MenuItem305.Tag = "MenuItem305"
        '
        'MenuItem354
        '
        Me.MenuItem354.Name = "MenuItem354"
        resources.ApplyResources(Me.MenuItem354, "MenuItem354")
        Me.MenuItem354.Tag = "MenuItem354"
        '
        'MenuItem306
        '
        Me.MenuItem306.Name = "MenuItem306"
        resources.ApplyResources(Me.MenuItem306, "MenuItem306")
        Me.MenuItem306.Tag = "MenuItem306"
        '
        'MenuItem5
        '
        Me.MenuItem5.Name = "MenuItem5"
        resources.ApplyResources(Me.MenuItem5, "MenuItem5")
        Me.MenuItem5.Tag = "MenuItem5"
        '
        'MenuItem7
        '
        Me.MenuItem7.Name = "MenuItem7"
        resources.ApplyResources(Me.MenuItem7, "MenuItem7")
        Me.MenuItem7.Tag = "MenuItem7"
        '
        'MenuItem65
        '
        Me.MenuItem65.Name = "MenuItem65"
        resources.ApplyResources(Me.MenuItem65, "MenuItem65")
        Me.MenuItem65.Tag = "MenuItem65"
        '
        'MenuItem8
        '
        Me.MenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem87, Me.MenuItem169, Me.MenuItem88, Me.MenuItem80, Me.MenuItem141, Me.MenuItem314, Me.MenuItem152})
        Me.MenuItem8.Name = "MenuItem8"
        resources.ApplyResources(Me.MenuItem8, "MenuItem8")
        Me.MenuItem8.Tag = "MenuItem8"
        '
        'MenuItem87
        '
        Me.MenuItem87.Name = "MenuItem87"
        resources.ApplyResources(Me.MenuItem87, "MenuItem87")
        Me.MenuItem87.Tag = "MenuItem87"
        '
        'MenuItem169
        '
        Me.MenuItem169.Name = "MenuItem169"
        resources.ApplyResources(Me.MenuItem169, "MenuItem169")
        Me.MenuItem169.Tag = "MenuItem169"
        '
        'MenuItem88
        '
        Me.MenuItem88.Name = "MenuItem88"
        resources.ApplyResources(Me.MenuItem88, "MenuItem88")
        Me.MenuItem88.Tag = "MenuItem88"
        '
        'MenuItem80
        '
        resources.ApplyResources(Me.MenuItem80, "MenuItem80")
        Me.MenuItem80.Name = "MenuItem80"
        Me.MenuItem80.Tag = "MenuItem80"
        '
        'MenuItem141
        '
        Me.MenuItem141.Name = "MenuItem141"
        resources.ApplyResources(Me.MenuItem141, "MenuItem141")
        Me.MenuItem141.Tag = "MenuItem141"
        '
        'MenuItem314
        '
        Me.MenuItem314.Name = "MenuItem314"
        resources.ApplyResources(Me.MenuItem314, "MenuItem314")
        Me.MenuItem314.Tag = "MenuItem314"
        '
        'MenuItem152
        '
        Me.MenuItem152.Name = "MenuItem152"
        resources.ApplyResources(Me.MenuItem152, "MenuItem152")
        Me.MenuItem152.Tag = "MenuItem152"
        '
        'MenuItem22
        '
        Me.MenuItem22.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem32, Me.MenuItem101, Me.MenuItem100, Me.MenuItem102, Me.MenuItem23, Me.MenuItem24, Me.MenuItem26, Me.MenuItem268, Me.MenuItem269, Me.MenuItem270, Me.MenuItem351, Me.MenuItem366})
        Me.MenuItem22.Name = "MenuItem22"
        resources.ApplyResources(Me.MenuItem22, "MenuItem22")
        Me.MenuItem22.Tag = "MenuItem22"
        '
        'MenuItem32
        '
        Me.MenuItem32.Name = "MenuItem32"
        resources.ApplyResources(Me.MenuItem32, "MenuItem32")
        Me.MenuItem32.Tag = "MenuItem32"
        '
        'MenuItem101
        '
        Me.MenuItem101.Name = "MenuItem101"
        resources.ApplyResources(Me.MenuItem101, "MenuItem101")
        Me.MenuItem101.Tag = "MenuItem101"
        '
        'MenuItem100
        '
        Me.MenuItem100.Name = "MenuItem100"
        resources.ApplyResources(Me.MenuItem100, "MenuItem100")
        Me.MenuItem100.Tag = "MenuItem100"
        '
        'MenuItem102
        '
        Me.MenuItem102.Name = "MenuItem102"
        resources.ApplyResources(Me.MenuItem102, "MenuItem102")
        Me.MenuItem102.Tag = "MenuItem102"
        '
        'MenuItem23
        '
        Me.MenuItem23.Name = "MenuItem23"
        resources.ApplyResources(Me.MenuItem23, "MenuItem23")
        Me.MenuItem23.Tag = "MenuItem23"
        '
        'MenuItem24
        '
        Me.MenuItem24.Name = "MenuItem24"
        resources.ApplyResources(Me.MenuItem24, "MenuItem24")
        Me.MenuItem24.Tag = "MenuItem24"
        '
        'MenuItem26
        '
        Me.MenuItem26.Name = "MenuItem26"
        resources.ApplyResources(Me.MenuItem26, "MenuItem26")
        Me.MenuItem26.Tag = "MenuItem26"
        '
        'MenuItem268
        '
        Me.MenuItem268.Name = "MenuItem268"
        resources.ApplyResources(Me.MenuItem268, "MenuItem268")
        Me.MenuItem268.Tag = "MenuItem268"
        '
        'MenuItem269
        '
        Me.MenuItem269.Name = "MenuItem269"
        resources.ApplyResources(Me.MenuItem269, "MenuItem269")
        Me.MenuItem269.Tag = "MenuItem269"
        '
        'MenuItem270
        '
        Me.MenuItem270.Name = "MenuItem270"
        resources.ApplyResources(Me.MenuItem270, "MenuItem270")
        Me.MenuItem270.Tag = "MenuItem270"
        '
        'MenuItem351
        '
        Me.MenuItem351.Name = "MenuItem351"
        resources.ApplyResources(Me.MenuItem351, "MenuItem351")
        Me.MenuItem351.Tag = "MenuItem351"
        '
        'MenuItem366
        '
        Me.MenuItem366.Name = "MenuItem366"
        resources.ApplyResources(Me.MenuItem366, "MenuItem366")
        Me.MenuItem366.Tag = "MenuItem366"
        '
        'MenuItem63
        '
        Me.MenuItem63.Name = "MenuItem63"
        resources.ApplyResources(Me.MenuItem63, "MenuItem63")
        Me.MenuItem63.Tag = "MenuItem63"
        '
        'MenuItem139
        '
        Me.MenuItem139.Name = "MenuItem139"
        resources.ApplyResources(Me.MenuItem139, "MenuItem139")
        Me.MenuItem139.Tag = "MenuItem139"
        '
        'MenuItem271
        '
        Me.MenuItem271.Name = "MenuItem271"
        resources.ApplyResources(Me.MenuItem271, "MenuItem271")
        Me.MenuItem271.Tag = "MenuItem271"
        '
        'MenuItem329
        '
        Me.MenuItem329.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem27, Me.MenuItem330})
        Me.MenuItem329.Name = "MenuItem329"
        resources.ApplyResources(Me.MenuItem329, "MenuItem329")
        Me.MenuItem329.Tag = "MenuItem329"
        '
        'MenuItem27
        '
        Me.MenuItem27.Name = "MenuItem27"
        resources.ApplyResources(Me.MenuItem27, "MenuItem27")
        Me.MenuItem27.Tag = "MenuItem27"
        '
        'MenuItem330
        '
        Me.MenuItem330.Name = "MenuItem330"
        resources.ApplyResources(Me.MenuItem330, "MenuItem330")
        Me.MenuItem330.Tag = "MenuItem330"
        '
        'MenuItem309
        '
        Me.MenuItem309.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem310, Me.MenuItem311, Me.MenuItem312, Me.MenuItem313})
        Me.MenuItem309.Name = "MenuItem309"
        resources.ApplyResources(Me.MenuItem309, "MenuItem309")
        Me.MenuItem309.Tag = "MenuItem309"
        '
        'MenuItem310
        '
        Me.MenuItem310.Name = "MenuItem310"
        resources.ApplyResources(Me.MenuItem310, "MenuItem310")
        Me.MenuItem310.Tag = "MenuItem310"
        '
        'MenuItem311
        '
        Me.MenuItem311.Name = "MenuItem311"
        resources.ApplyResources(Me.MenuItem311, "MenuItem311")
        Me.MenuItem311.Tag = "MenuItem311"
        '
        'MenuItem312
        '
        Me.MenuItem312.Name = "MenuItem312"
        resources.ApplyResources(Me.MenuItem312, "MenuItem312")
        Me.MenuItem312.Tag = "MenuItem312"
        '
        'MenuItem313
        '
        Me.MenuItem313.Name = "MenuItem313"
        resources.ApplyResources(Me.MenuItem313, "MenuItem313")
        Me.MenuItem313.Tag = "MenuItem313"
        '
        'MenuItem61
        '
        Me.MenuItem61.Name = "MenuItem61"
        resources.ApplyResources(Me.MenuItem61, "MenuItem61")
        Me.MenuItem61.Tag = "MenuItem61"
        '
        'MenuItem90
        '
        Me.MenuItem90.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem319, Me.MenuItem318, Me.MenuItem320, Me.MenuItem137, Me.MenuItem33, Me.MenuItem34, Me.MenuItem188, Me.MenuItem222, Me.MenuItem29, Me.MenuItem187, Me.MenuItem201, Me.MenuItem322})
        Me.MenuItem90.Name = "MenuItem90"
        resources.ApplyResources(Me.MenuItem90, "MenuItem90")
        Me.MenuItem90.Tag = "MenuItem90"
        '
        'MenuItem319
        '
        Me.MenuItem319.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem263, Me.MenuItem89, Me.MenuItem264, Me.MenuItem262, Me.MenuItem91, Me.MenuItem92, Me.MenuItem157})
        Me.MenuItem319.Name = "MenuItem319"
        resources.ApplyResources(Me.MenuItem319, "MenuItem319")
        Me.MenuItem319.Tag = "MenuItem319"
        '
        'MenuItem263
        '
        Me.MenuItem263.Name = "MenuItem263"
        resources.ApplyResources(Me.MenuItem263, "MenuItem263")
        Me.MenuItem263.Tag = "MenuItem263"
        '
        'MenuItem89
        '
        Me.MenuItem89.Name = "MenuItem89"
        resources.ApplyResources(Me.MenuItem89, "MenuItem89")
        Me.MenuItem89.Tag = "MenuItem89"
        '
        'MenuItem264
        '
        Me.MenuItem264.Name = "MenuItem264"
        resources.ApplyResources(Me.MenuItem264, "MenuItem264")
        Me.MenuItem264.Tag = "MenuItem264"
        '
        'MenuItem262
        '
        Me.MenuItem262.Name = "MenuItem262"
        resources.ApplyResources(Me.MenuItem262, "MenuItem262")
        Me.MenuItem262.Tag = "MenuItem262"
        '
        'MenuItem91
        '
        Me.MenuItem91.Name = "MenuItem91"
        resources.ApplyResources(Me.MenuItem91, "MenuItem91")
        Me.MenuItem91.Tag = "MenuItem91"
        '
        'MenuItem92
        '
        Me.MenuItem92.Name = "MenuItem92"
        resources.ApplyResources(Me.MenuItem92, "MenuItem92")
        Me.MenuItem92.Tag = "MenuItem92"
        '
        'MenuItem157
        '
        Me.MenuItem157.Name = "MenuItem157"
        resources.ApplyResources(Me.MenuItem157, "MenuItem157")
        Me.MenuItem157.Tag = "MenuItem157"
        '
        'MenuItem318
        '
        Me.MenuItem318.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem94, Me.MenuItem130, Me.MenuItem151, Me.MenuItem194, Me.MenuItem75, Me.MenuItem76, Me.MenuItem78, Me.MenuItem138, Me.MenuItem321})
        Me.MenuItem318.Name = "MenuItem318"
        resources.ApplyResources(Me.MenuItem318, "MenuItem318")
        Me.MenuItem318.Tag = "MenuItem318"
        '
        'MenuItem94
        '
        Me.MenuItem94.Name = "MenuItem94"
        resources.ApplyResources(Me.MenuItem94, "MenuItem94")
        Me.MenuItem94.Tag = "MenuItem94"
        '
        'MenuItem130
        '
        Me.MenuItem130.Name = "MenuItem130"
        resources.ApplyResources(Me.MenuItem130, "MenuItem130")
        Me.MenuItem130.Tag = "MenuItem130"
        '
        'MenuItem151
        '
        Me.MenuItem151.Name = "MenuItem151"
        resources.ApplyResources(Me.MenuItem151, "MenuItem151")
        Me.MenuItem151.Tag = "MenuItem151"
        '
        'MenuItem194
        '
        Me.MenuItem194.Name = "MenuItem194"
        resources.ApplyResources(Me.MenuItem194, "MenuItem194")
        Me.MenuItem194.Tag = "MenuItem194"
        '
        'MenuItem75
        '
        Me.MenuItem75.Name = "MenuItem75"
        resources.ApplyResources(Me.MenuItem75, "MenuItem75")
        Me.MenuItem75.Tag = "MenuItem75"
        '
        'MenuItem76
        '
        Me.MenuItem76.Name = "MenuItem76"
        resources.ApplyResources(Me.MenuItem76, "MenuItem76")
        Me.MenuItem76.Tag = "MenuItem76"
        '
        'MenuItem78
        '
        Me.MenuItem78.Name = "MenuItem78"
        resources.ApplyResources(Me.MenuItem78, "MenuItem78")
        Me.MenuItem78.Tag = "MenuItem78"
        '
        'MenuItem138
        '
        Me.MenuItem138.Name = "MenuItem138"
        resources.ApplyResources(Me.MenuItem138, "MenuItem138")
        Me.MenuItem138.Tag = "MenuItem138"
        '
        'MenuItem321
        '
        Me.MenuItem321.Name = "MenuItem321"
        resources.ApplyResources(Me.MenuItem321, "MenuItem321")
        Me.MenuItem321.Tag = "MenuItem321"
        '
        'MenuItem320
        '
        Me.MenuItem320.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem128, Me.MenuItem143, Me.MenuItem150, Me.MenuItem132, Me.MenuItem107})
        Me.MenuItem320.Name = "MenuItem320"
        resources.ApplyResources(Me.MenuItem320, "MenuItem320")
        Me.MenuItem320.Tag = "MenuItem320"
        '
        'MenuItem128
        '
        Me.MenuItem128.Name = "MenuItem128"
        resources.ApplyResources(Me.MenuItem128, "MenuItem128")
        Me.MenuItem128.Tag = "MenuItem128"
        '
        'MenuItem143
        '
        Me.MenuItem143.Name = "MenuItem143"
        resources.ApplyResources(Me.MenuItem143, "MenuItem143")
        Me.MenuItem143.Tag = "MenuItem143"
        '
        'MenuItem150
        '
        Me.MenuItem150.Name = "MenuItem150"
        resources.ApplyResources(Me.MenuItem150, "MenuItem150")
        Me.MenuItem150.Tag = "MenuItem150"
        '
        'MenuItem132
        '
        Me.MenuItem132.Name = "MenuItem132"
        resources.ApplyResources(Me.MenuItem132, "MenuItem132")
        Me.MenuItem132.Tag = "MenuItem132"
        '
        'MenuItem137
        '
        Me.MenuItem137.Name = "MenuItem137"
        resources.ApplyResources(Me.MenuItem137, "MenuItem137")
        Me.MenuItem137.Tag = "MenuItem137"
        '
        'MenuItem33
        '
        Me.MenuItem33.Name = "MenuItem33"
        resources.ApplyResources(Me.MenuItem33, "MenuItem33")
        Me.MenuItem33.Tag = "MenuItem33"
        '
        'MenuItem34
        '
        Me.MenuItem34.Name = "MenuItem34"
        resources.ApplyResources(Me.MenuItem34, "MenuItem34")
        Me.MenuItem34.Tag = "MenuItem34"
        '
        'MenuItem188
        '
        Me.MenuItem188.Name = "MenuItem188"
        resources.ApplyResources(Me.MenuItem188, "MenuItem188")
        Me.MenuItem188.Tag = "MenuItem188"
        '
        'MenuItem222
        '
        Me.MenuItem222.Name = "MenuItem222"
        resources.ApplyResources(Me.MenuItem222, "MenuItem222")
        Me.MenuItem222.Tag = "MenuItem222"
        '
        'MenuItem29
        '
        Me.MenuItem29.Name = "MenuItem29"
        resources.ApplyResources(Me.MenuItem29, "MenuItem29")
        Me.MenuItem29.Tag = "MenuItem29"
        '
        'MenuItem187
        '
        Me.MenuItem187.Name = "MenuItem187"
        resources.ApplyResources(Me.MenuItem187, "MenuItem187")
        Me.MenuItem187.Tag = "MenuItem187"
        '
        'MenuItem201
        '
        Me.MenuItem201.Name = "MenuItem201"
        resources.ApplyResources(Me.MenuItem201, "MenuItem201")
        Me.MenuItem201.Tag = "MenuItem201"
        '
        'MenuItem322
        '
        Me.MenuItem322.Name = "MenuItem322"
        resources.ApplyResources(Me.MenuItem322, "MenuItem322")
        Me.MenuItem322.Tag = "MenuItem322"
        '
        'MenuItem220
        '
        Me.MenuItem220.Name = "MenuItem220"
        resources.ApplyResources(Me.MenuItem220, "MenuItem220")
        Me.MenuItem220.Tag = "MenuItem220"
        '
        'MenuItem233
        '
        Me.MenuItem233.Name = "MenuItem233"
        resources.ApplyResources(Me.MenuItem233, "MenuItem233")
        Me.MenuItem233.Tag = "MenuItem233"
        '
        'MenuItem236
        '
        Me.MenuItem236.Name = "MenuItem236"
        resources.ApplyResources(Me.MenuItem236, "MenuItem236")
        Me.MenuItem236.Tag = "MenuItem236"
        '
        'MenuItem235
        '
        Me.MenuItem235.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem237, Me.MenuItem238, Me.MenuItem239, Me.MenuItem240})
        Me.MenuItem235.Name = "MenuItem235"
        resources.ApplyResources(Me.MenuItem235, "MenuItem235")
        Me.MenuItem235.Tag = "MenuItem235"
        '
        'MenuItem237
        '
        Me.MenuItem237.Name = "MenuItem237"
        resources.ApplyResources(Me.MenuItem237, "MenuItem237")
        Me.MenuItem237.Tag = "MenuItem237"
        '
        'MenuItem238
        '
        Me.MenuItem238.Name = "MenuItem238"
        resources.ApplyResources(Me.MenuItem238, "MenuItem238")
        Me.MenuItem238.Tag = "MenuItem238"
        '
        'MenuItem239
        '
        Me.MenuItem239.Name = "MenuItem239"
        resources.ApplyResources(Me.MenuItem239, "MenuItem239")
        Me.MenuItem239.Tag = "MenuItem239"
        '
        'MenuItem240
        '
        Me.MenuItem240.Name = "MenuItem240"
        resources.ApplyResources(Me.MenuItem240, "MenuItem240")
        Me.MenuItem240.Tag = "MenuItem240"
        '
        'MenuItem307
        '
        Me.MenuItem307.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem315, Me.MenuItem316})
        Me.MenuItem307.Name = "MenuItem307"
        resources.ApplyResources(Me.MenuItem307, "MenuItem307")
        Me.MenuItem307.Tag = "MenuItem307"
        '
        'MenuItem315
        '
        Me.MenuItem315.Name = "MenuItem315"
        resources.ApplyResources(Me.MenuItem315, "MenuItem315")
        Me.MenuItem315.Tag = "MenuItem315"
        '
        'MenuItem316
        '
        Me.MenuItem316.Name = "MenuItem316"
        resources.ApplyResources(Me.MenuItem316, "MenuItem316")
        Me.MenuItem316.Tag = "MenuItem316"
        '
        'MenuItem2
        '
        Me.MenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem97, Me.MenuItem9, Me.MenuItem10, Me.MenuItem11, Me.MenuItem21, Me.MenuItem140, Me.MenuItem79, Me.MenuItem62, Me.MenuItem6, Me.MenuItem59, Me.MenuItem18, Me.MenuItem25, Me.MenuItem28, Me.MenuItem108, Me.MenuItem31, Me.MenuItem35, Me.MenuItem60, Me.MenuItem43, Me.MenuItem190, Me.MenuItem191, Me.MenuItem136})
        Me.MenuItem2.Name = "MenuItem2"
        resources.ApplyResources(Me.MenuItem2, "MenuItem2")
        Me.MenuItem2.Tag = "MenuItem2"
        '
        'MenuItem97
        '
        Me.MenuItem97.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem211, Me.MenuItem212, Me.MenuItem209, Me.MenuItem210, Me.MenuItem213, Me.MenuItem341, Me.MenuItem98})
        Me.MenuItem97.Name = "MenuItem97"
        resources.ApplyResources(Me.MenuItem97, "MenuItem97")
        Me.MenuItem97.Tag = "MenuItem97"
        '
        'MenuItem211
        '
        Me.MenuItem211.Name = "MenuItem211"
        resources.ApplyResources(Me.MenuItem211, "MenuItem211")
        Me.MenuItem211.Tag = "MenuItem211"
        '
        'MenuItem212
        '
        Me.MenuItem212.Name = "MenuItem212"
        resources.ApplyResources(Me.MenuItem212, "MenuItem212")
        Me.MenuItem212.Tag = "MenuItem212"
        '
        'MenuItem209
        '
        Me.MenuItem209.Name = "MenuItem209"
        resources.ApplyResources(Me.MenuItem209, "MenuItem209")
        Me.MenuItem209.Tag = "MenuItem209"
        '
        'MenuItem210
        '
        Me.MenuItem210.Name = "MenuItem210"
        resources.ApplyResources(Me.MenuItem210, "MenuItem210")
        Me.MenuItem210.Tag = "MenuItem210"
        '
        'MenuItem213
        '
        Me.MenuItem213.Name = "MenuItem213"
        resources.ApplyResources(Me.MenuItem213, "MenuItem213")
        Me.MenuItem213.Tag = "MenuItem213"
        '
        'MenuItem341
        '
        Me.MenuItem341.Name = "MenuItem341"
        resources.ApplyResources(Me.MenuItem341, "MenuItem341")
        Me.MenuItem341.Tag = "MenuItem341"
        '
        'MenuItem98
        '
        Me.MenuItem98.Name = "MenuItem98"
        resources.ApplyResources(Me.MenuItem98, "MenuItem98")
        Me.MenuItem98.Tag = "MenuItem98"
        '
        'MenuItem9
        '
        Me.MenuItem9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem12, Me.MenuItem361, Me.MenuItem164, Me.MenuItem161, Me.MenuItem162, Me.MenuItem163, Me.MenuItem180, Me.MenuItem53, Me.MenuItem178, Me.MenuItem335, Me.MenuItem336, Me.MenuItem337})
        Me.MenuItem9.Name = "MenuItem9"
        resources.ApplyResources(Me.MenuItem9, "MenuItem9")
        Me.MenuItem9.Tag = "MenuItem9"
        '
        'MenuItem12
        '
        Me.MenuItem12.Name = "MenuItem12"
        resources.ApplyResources(Me.MenuItem12, "MenuItem12")
        Me.MenuItem12.Tag = "MenuItem12"
        '
        'MenuItem361
        '
        Me.MenuItem361.Name = "MenuItem361"
        resources.ApplyResources(Me.MenuItem361, "MenuItem361")
        Me.MenuItem361.Tag = "MenuItem361"
        '
        'MenuItem164
        '
        Me.MenuItem164.Name = "MenuItem164"
        resources.ApplyResources(Me.MenuItem164, "MenuItem164")
        Me.MenuItem164.Tag = "MenuItem164"
        '
        'MenuItem161
        '
        Me.MenuItem161.Name = "MenuItem161"
        resources.ApplyResources(Me.MenuItem161, "MenuItem161")
        Me.MenuItem161.Tag = "MenuItem161"
        '
        'MenuItem162
        '
        Me.MenuItem162.Name = "MenuItem162"
        resources.ApplyResources(Me.MenuItem162, "MenuItem162")
        Me.MenuItem162.Tag = "MenuItem162"
        '
        'MenuItem163
        '
        Me.MenuItem163.Name = "MenuItem163"
        resources.ApplyResources(Me.MenuItem163, "MenuItem163")
        Me.MenuItem163.Tag = "MenuItem163"
        '
        'MenuItem180
        '
        Me.MenuItem180.Name = "MenuItem180"
        resources.ApplyResources(Me.MenuItem180, "MenuItem180")
        Me.MenuItem180.Tag = "MenuItem180"
        '
        'MenuItem53
        '
        Me.MenuItem53.Name = "MenuItem53"
        resources.ApplyResources(Me.MenuItem53, "MenuItem53")
        Me.MenuItem53.Tag = "MenuItem53"
        '
        'MenuItem178
        '
        Me.MenuItem178.Name = "MenuItem178"
        resources.ApplyResources(Me.MenuItem178, "MenuItem178")
        Me.MenuItem178.Tag = "MenuItem178"
        '
        'MenuItem335
        '
        Me.MenuItem335.Name = "MenuItem335"
        resources.ApplyResources(Me.MenuItem335, "MenuItem335")
        Me.MenuItem335.Tag = "MenuItem335"
        '
        'MenuItem336
        '
        Me.MenuItem336.Name = "MenuItem336"
        resources.ApplyResources(Me.MenuItem336, "MenuItem336")
        Me.MenuItem336.Tag = "MenuItem336"
        '
        'MenuItem337
        '
        Me.MenuItem337.Name = "MenuItem337"
        resources.ApplyResources(Me.MenuItem337, "MenuItem337")
        Me.MenuItem337.Tag = "MenuItem337"
        '
        'MenuItem10
        '
        Me.MenuItem10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem14, Me.MenuItem15, Me.MenuItem133, Me.MenuItem119, Me.MenuItem256})
        Me.MenuItem10.Name = "MenuItem10"
        resources.ApplyResources(Me.MenuItem10, "MenuItem10")
        Me.MenuItem10.Tag = "MenuItem10"
        '
        'MenuItem14
        '
        Me.MenuItem14.Name = "MenuItem14"
        resources.ApplyResources(Me.MenuItem14, "MenuItem14")
        Me.MenuItem14.Tag = "MenuItem14"
        '
        'MenuItem15
        '
        Me.MenuItem15.Name = "MenuItem15"
        resources.ApplyResources(Me.MenuItem15, "MenuItem15")
        Me.MenuItem15.Tag = "MenuItem15"
        '
        'MenuItem133
        '
        Me.MenuItem133.Name = "MenuItem133"
        resources.ApplyResources(Me.MenuItem133, "MenuItem133")
        Me.MenuItem133.Tag = "MenuItem133"
        '
        'MenuItem119
        '
        Me.MenuItem119.Name = "MenuItem119"
        resources.ApplyResources(Me.MenuItem119, "MenuItem119")
        Me.MenuItem119.Tag = "MenuItem119"
        '
        'MenuItem256
        '
        Me.MenuItem256.Name = "MenuItem256"
        resources.ApplyResources(Me.MenuItem256, "MenuItem256")
        Me.MenuItem256.Tag = "MenuItem256"
        '
        'MenuItem11
        '
        Me.MenuItem11.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem16, Me.MenuItem17, Me.MenuItem165, Me.MenuItem149, Me.MenuItem148, Me.MenuItem134, Me.MenuItem118, Me.MenuItem166, Me.MenuItem129, Me.MenuItem135, Me.MenuItem202, Me.MenuItem207, Me.MenuItem258, Me.MenuItem359})
        Me.MenuItem11.Name = "MenuItem11"
        resources.ApplyResources(Me.MenuItem11, "MenuItem11")
        Me.MenuItem11.Tag = "MenuItem11"
        '
        'MenuItem16
        '
        Me.MenuItem16.Name = "MenuItem16"
        resources.ApplyResources(Me.MenuItem16, "MenuItem16")
        Me.MenuItem16.Tag = "MenuItem16"
        '
        'MenuItem17
        '
        Me.MenuItem17.Name = "MenuItem17"
        resources.ApplyResources(Me.MenuItem17, "MenuItem17")
        Me.MenuItem17.Tag = "MenuItem17"
        '
        'MenuItem165
        '
        Me.MenuItem165.Name = "MenuItem165"
        resources.ApplyResources(Me.MenuItem165, "MenuItem165")
        Me.MenuItem165.Tag = "MenuItem165"
        '
        'MenuItem149
        '
        Me.MenuItem149.Name = "MenuItem149"
        resources.ApplyResources(Me.MenuItem149, "MenuItem149")
        Me.MenuItem149.Tag = "MenuItem149"
        '
        'MenuItem148
        '
        Me.MenuItem148.Name = "MenuItem148"
        resources.ApplyResources(Me.MenuItem148, "MenuItem148")
        Me.MenuItem148.Tag = "MenuItem148"
        '
        'MenuItem134
        '
        Me.MenuItem134.Name = "MenuItem134"
        resources.ApplyResources(Me.MenuItem134, "MenuItem134")
        Me.MenuItem134.Tag = "MenuItem134"
        '
        'MenuItem118
        '
        Me.MenuItem118.Name = "MenuItem118"
        resources.ApplyResources(Me.MenuItem118, "MenuItem118")
        Me.MenuItem118.Tag = "MenuItem118"
        '
        'MenuItem166
        '
        Me.MenuItem166.Name = "MenuItem166"
        resources.ApplyResources(Me.MenuItem166, "MenuItem166")
        Me.MenuItem166.Tag = "MenuItem166"
        '
        'MenuItem129
        '
        Me.MenuItem129.Name = "MenuItem129"
        resources.ApplyResources(Me.MenuItem129, "MenuItem129")
        Me.MenuItem129.Tag = "MenuItem129"
        '
        'MenuItem135
        '
        Me.MenuItem135.Name = "MenuItem135"
        resources.ApplyResources(Me.MenuItem135, "MenuItem135")
        Me.MenuItem135.Tag = "MenuItem135"
        '
        'MenuItem202
        '
        Me.MenuItem202.Name = "MenuItem202"
        resources.ApplyResources(Me.MenuItem202, "MenuItem202")
        Me.MenuItem202.Tag = "MenuItem202"
        '
        'MenuItem207
        '
        Me.MenuItem207.Name = "MenuItem207"
        resources.ApplyResources(Me.MenuItem207, "MenuItem207")
        Me.MenuItem207.Tag = "MenuItem207"
        '
        'MenuItem258
        '
        Me.MenuItem258.Name = "MenuItem258"
        resources.ApplyResources(Me.MenuItem258, "MenuItem258")
        Me.MenuItem258.Tag = "MenuItem258"
        '
        'MenuItem359
        '
        Me.MenuItem359.Name = "MenuItem359"
        resources.ApplyResources(Me.MenuItem359, "MenuItem359")
        Me.MenuItem359.Tag = "MenuItem359"
        '
        'MenuItem21
        '
        Me.MenuItem21.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem19, Me.MenuItem20, Me.MenuItem50, Me.MenuItem123, Me.MenuItem124, Me.MenuItem167, Me.MenuItem125, Me.MenuItem131, Me.MenuItem168, Me.MenuItem126, Me.MenuItem181, Me.MenuItem182, Me.MenuItem259, Me.MenuItem203, Me.MenuItem260, Me.MenuItem261})
        Me.MenuItem21.Name = "MenuItem21"
        resources.ApplyResources(Me.MenuItem21, "MenuItem21")
        Me.MenuItem21.Tag = "MenuItem21"
        '
        'MenuItem19
        '
        Me.MenuItem19.Name = "MenuItem19"
        resources.ApplyResources(Me.MenuItem19, "MenuItem19")
        Me.MenuItem19.Tag = "MenuItem19"
        '
        'MenuItem20
        '
        Me.MenuItem20.Name = "MenuItem20"
        resources.ApplyResources(Me.MenuItem20, "MenuItem20")
        Me.MenuItem20.Tag = "MenuItem20"
        '
        'MenuItem50
        '
        Me.MenuItem50.Name = "MenuItem50"
        resources.ApplyResources(Me.MenuItem50, "MenuItem50")
        Me.MenuItem50.Tag = "MenuItem50"
        '
        'MenuItem123
        '
        Me.MenuItem123.Name = "MenuItem123"
        resources.ApplyResources(Me.MenuItem123, "MenuItem123")
        Me.MenuItem123.Tag = "MenuItem123"
        '
        'MenuItem124
        '
        Me.MenuItem124.Name = "MenuItem124"
        resources.ApplyResources(Me.MenuItem124, "MenuItem124")
        Me.MenuItem124.Tag = "MenuItem124"
        '
        'MenuItem167
        '
        Me.MenuItem167.Name = "MenuItem167"
        resources.ApplyResources(Me.MenuItem167, "MenuItem167")
        Me.MenuItem167.Tag = "MenuItem167"
        '
        'MenuItem125
        '
        Me.MenuItem125.Name = "MenuItem125"
        resources.ApplyResources(Me.MenuItem125, "MenuItem125")
        Me.MenuItem125.Tag = "MenuItem125"
        '
        'MenuItem131
        '
        Me.MenuItem131.Name = "MenuItem131"
        resources.ApplyResources(Me.MenuItem131, "MenuItem131")
        Me.MenuItem131.Tag = "MenuItem131"
        '
        'MenuItem168
        '
        Me.MenuItem168.Name = "MenuItem168"
        resources.ApplyResources(Me.MenuItem168, "MenuItem168")
        Me.MenuItem168.Tag = "MenuItem168"
        '
        'MenuItem126
        '
        Me.MenuItem126.Name = "MenuItem126"
        resources.ApplyResources(Me.MenuItem126, "MenuItem126")
        Me.MenuItem126.Tag = "MenuItem126"
        '
        'MenuItem181
        '
        Me.MenuItem181.Name = "MenuItem181"
        resources.ApplyResources(Me.MenuItem181, "MenuItem181")
        Me.MenuItem181.Tag = "MenuItem181"
        '
        'MenuItem182
        '
        Me.MenuItem182.Name = "MenuItem182"
        resources.ApplyResources(Me.MenuItem182, "MenuItem182")
        Me.MenuItem182.Tag = "MenuItem182"
        '
        'MenuItem259
        '
        Me.MenuItem259.Name = "MenuItem259"
        resources.ApplyResources(Me.MenuItem259, "MenuItem259")
        Me.MenuItem259.Tag = "MenuItem259"
        '
        'MenuItem203
        '
        Me.MenuItem203.Name = "MenuItem203"
        resources.ApplyResources(Me.MenuItem203, "MenuItem203")
        Me.MenuItem203.Tag = "MenuItem203"
        '
        'MenuItem260
        '
        Me.MenuItem260.Name = "MenuItem260"
        resources.ApplyResources(Me.MenuItem260, "MenuItem260")
        Me.MenuItem260.Tag = "MenuItem260"
        '
        'MenuItem261
        '
        Me.MenuItem261.Name = "MenuItem261"
        resources.ApplyResources(Me.MenuItem261, "MenuItem261")
        Me.MenuItem261.Tag = "MenuItem261"
        '
        'MenuItem140
        '
        Me.MenuItem140.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem323, Me.MenuItem324, Me.MenuItem340})
        Me.MenuItem140.Name = "MenuItem140"
        resources.ApplyResources(Me.MenuItem140, "MenuItem140")
        Me.MenuItem140.Tag = "MenuItem140"
        '
        'MenuItem323
        '
        Me.MenuItem323.Name = "MenuItem323"
        resources.ApplyResources(Me.MenuItem323, "MenuItem323")
        Me.MenuItem323.Tag = "MenuItem323"
        '
        'MenuItem324
        '
        Me.MenuItem324.Name = "MenuItem324"
        resources.ApplyResources(Me.MenuItem324, "MenuItem324")
        Me.MenuItem324.Tag = "MenuItem324"
        '
        'MenuItem340
        '
        Me.MenuItem340.Name = "MenuItem340"
        resources.ApplyResources(Me.MenuItem340, "MenuItem340")
        Me.MenuItem340.Tag = "MenuItem340"
        '
        'MenuItem79
        '
        Me.MenuItem79.Name = "MenuItem79"
        resources.ApplyResources(Me.MenuItem79, "MenuItem79")
        Me.MenuItem79.Tag = "MenuItem79"
        '
        'MenuItem62
        '
        Me.MenuItem62.Name = "MenuItem62"
        resources.ApplyResources(Me.MenuItem62, "MenuItem62")
        Me.MenuItem62.Tag = "MenuItem62"
        '
        'MenuItem6
        '
        Me.MenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem30, Me.MenuItem184, Me.MenuItem244, Me.ToolStripSeparator1, Me.MenuItem331, Me.MenuItem332})
        Me.MenuItem6.Name = "MenuItem6"
        resources.ApplyResources(Me.MenuItem6, "MenuItem6")
        Me.MenuItem6.Tag = "MenuItem6"
        '
        'MenuItem30
        '
        Me.MenuItem30.Name = "MenuItem30"
        resources.ApplyResources(Me.MenuItem30, "MenuItem30")
        Me.MenuItem30.Tag = "MenuItem30"
        '
        'MenuItem184
        '
        Me.MenuItem184.Name = "MenuItem184"
        resources.ApplyResources(Me.MenuItem184, "MenuItem184")
        Me.MenuItem184.Tag = "MenuItem184"
        '
        'MenuItem244
        '
        Me.MenuItem244.Name = "MenuItem244"
        resources.ApplyResources(Me.MenuItem244, "MenuItem244")
        Me.MenuItem244.Tag = "MenuItem244"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'MenuItem331
        '
        Me.MenuItem331.Name = "MenuItem331"
        resources.ApplyResources(Me.MenuItem331, "MenuItem331")
        Me.MenuItem331.Tag = "MenuItem331"
        '
        'MenuItem332
        '
        Me.MenuItem332.Name = "MenuItem332"
        resources.ApplyResources(Me.MenuItem332, "MenuItem332")
        Me.MenuItem332.Tag = "MenuItem332"
        '
        'MenuItem59
        '
        Me.MenuItem59.Name = "MenuItem59"
        resources.ApplyResources(Me.MenuItem59, "MenuItem59")
        Me.MenuItem59.Tag = "MenuItem59"
        '
        'MenuItem18
        '
        Me.MenuItem18.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem249, Me.MenuItem250, Me.MenuItem229, Me.MenuItem325})
        Me.MenuItem18.Name = "MenuItem18"
        resources.ApplyResources(Me.MenuItem18, "MenuItem18")
        Me.MenuItem18.Tag = "MenuItem18"
        '
        'MenuItem249
        '
        Me.MenuItem249.Name = "MenuItem249"
        resources.ApplyResources(Me.MenuItem249, "MenuItem249")
        Me.MenuItem249.Tag = "MenuItem249"
        '
        'MenuItem250
        '
        Me.MenuItem250.Name = "MenuItem250"
        resources.ApplyResources(Me.MenuItem250, "MenuItem250")
        Me.MenuItem250.Tag = "MenuItem250"
        '
        'MenuItem229
        '
        Me.MenuItem229.Name = "MenuItem229"
        resources.ApplyResources(Me.MenuItem229, "MenuItem229")
        Me.MenuItem229.Tag = "MenuItem229"
        '
        'MenuItem325
        '
        Me.MenuItem325.Name = "MenuItem325"
        resources.ApplyResources(Me.MenuItem325, "MenuItem325")
        Me.MenuItem325.Tag = "MenuItem325"
        '
        'MenuItem25
        '
        Me.MenuItem25.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem252, Me.MenuItem254, Me.MenuItem255, Me.MenuItem342})
        Me.MenuItem25.Name = "MenuItem25"
        resources.ApplyResources(Me.MenuItem25, "MenuItem25")
        Me.MenuItem25.Tag = "MenuItem25"
        '
        'MenuItem252
        '
        Me.MenuItem252.Name = "MenuItem252"
        resources.ApplyResources(Me.MenuItem252, "MenuItem252")
        Me.MenuItem252.Tag = "MenuItem252"
        '
        'MenuItem254
        '
        Me.MenuItem254.Name = "MenuItem254"
        resources.ApplyResources(Me.MenuItem254, "MenuItem254")
        Me.MenuItem254.Tag = "MenuItem254"
        '
        'MenuItem255
        '
        Me.MenuItem255.Name = "MenuItem255"
        resources.ApplyResources(Me.MenuItem255, "MenuItem255")
        Me.MenuItem255.Tag = "MenuItem255"
        '
        'MenuItem342
        '
        Me.MenuItem342.Name = "MenuItem342"
        resources.ApplyResources(Me.MenuItem342, "MenuItem342")
        Me.MenuItem342.Tag = "MenuItem342"
        '
        'MenuItem28
        '
        Me.MenuItem28.Name = "MenuItem28"
        resources.ApplyResources(Me.MenuItem28, "MenuItem28")
        Me.MenuItem28.Tag = "MenuItem28"
        '
        'MenuItem108
        '
        Me.MenuItem108.Name = "MenuItem108"
        resources.ApplyResources(Me.MenuItem108, "MenuItem108")
        Me.MenuItem108.Tag = "MenuItem108"
        '
        'MenuItem31
        '
        Me.MenuItem31.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem81, Me.MenuItem82, Me.MenuItem159, Me.MenuItem160, Me.MenuItem224, Me.MenuItem362})
        Me.MenuItem31.Name = "MenuItem31"
        resources.ApplyResources(Me.MenuItem31, "MenuItem31")
        Me.MenuItem31.Tag = "MenuItem31"
        '
        'MenuItem81
        '
        Me.MenuItem81.Name = "MenuItem81"
        resources.ApplyResources(Me.MenuItem81, "MenuItem81")
        Me.MenuItem81.Tag = "MenuItem81"
        '
        'MenuItem82
        '
        Me.MenuItem82.Name = "MenuItem82"
        resources.ApplyResources(Me.MenuItem82, "MenuItem82")
        Me.MenuItem82.Tag = "MenuItem82"
        '
        'MenuItem159
        '
        Me.MenuItem159.Name = "MenuItem159"
        resources.ApplyResources(Me.MenuItem159, "MenuItem159")
        Me.MenuItem159.Tag = "MenuItem159"
        '
        'MenuItem160
        '
        Me.MenuItem160.Name = "MenuItem160"
        resources.ApplyResources(Me.MenuItem160, "MenuItem160")
        Me.MenuItem160.Tag = "MenuItem160"
        '
        'MenuItem224
        '
        Me.MenuItem224.Name = "MenuItem224"
        resources.ApplyResources(Me.MenuItem224, "MenuItem224")
        Me.MenuItem224.Tag = "MenuItem224"
        '
        'MenuItem362
        '
        Me.MenuItem362.Name = "MenuItem362"
        resources.ApplyResources(Me.MenuItem362, "MenuItem362")
        Me.MenuItem362.Tag = "MenuItem362"
        '
        'MenuItem35
        '
        Me.MenuItem35.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem103, Me.MenuItem104, Me.MenuItem183, Me.MenuItem241, Me.MenuItem246})
        Me.MenuItem35.Name = "MenuItem35"
        resources.ApplyResources(Me.MenuItem35, "MenuItem35")
        Me.MenuItem35.Tag = "MenuItem35"
        '
        'MenuItem103
        '
        Me.MenuItem103.Name = "MenuItem103"
        resources.ApplyResources(Me.MenuItem103, "MenuItem103")
        Me.MenuItem103.Tag = "MenuItem103"
        '
        'MenuItem104
        '
        Me.MenuItem104.Name = "MenuItem104"
        resources.ApplyResources(Me.MenuItem104, "MenuItem104")
        Me.MenuItem104.Tag = "MenuItem104"
        '
        'MenuItem183
        '
        Me.MenuItem183.Name = "MenuItem183"
        resources.ApplyResources(Me.MenuItem183, "MenuItem183")
        Me.MenuItem183.Tag = "MenuItem183"
        '
        'MenuItem241
        '
        Me.MenuItem241.Name = "MenuItem241"
        resources.ApplyResources(Me.MenuItem241, "MenuItem241")
        Me.MenuItem241.Tag = "MenuItem241"
        '
        'MenuItem246
        '
        Me.MenuItem246.Name = "MenuItem246"
        resources.ApplyResources(Me.MenuItem246, "MenuItem246")
        Me.MenuItem246.Tag = "MenuItem246"
        '
        'MenuItem60
        '
        Me.MenuItem60.Name = "MenuItem60"
        resources.ApplyResources(Me.MenuItem60, "MenuItem60")
        Me.MenuItem60.Tag = "MenuItem60"
        '
        'MenuItem43
        '
        Me.MenuItem43.Name = "MenuItem43"
        resources.ApplyResources(Me.MenuItem43, "MenuItem43")
        Me.MenuItem43.Tag = "MenuItem43"
        '
        'MenuItem190
        '
        Me.MenuItem190.Name = "MenuItem190"
        resources.ApplyResources(Me.MenuItem190, "MenuItem190")
        Me.MenuItem190.Tag = "MenuItem190"
        '
        'MenuItem191
        '
        Me.MenuItem191.Name = "MenuItem191"
        resources.ApplyResources(Me.MenuItem191, "MenuItem191")
        Me.MenuItem191.Tag = "MenuItem191"
        '
        'MenuItem136
        '
        Me.MenuItem136.Name = "MenuItem136"
        resources.ApplyResources(Me.MenuItem136, "MenuItem136")
        Me.MenuItem136.Tag = "MenuItem136"
        '
        'MenuItem40
        '
        Me.MenuItem40.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem68, Me.MenuItem57, Me.MenuItem142, Me.MenuItem67, Me.MenuItem69, Me.MenuItem70, Me.MenuItem334, Me.MenuItem71, Me.MenuItem248, Me.MenuItem147, Me.MenuItem358, Me.MenuItem83, Me.MenuItem352, Me.MenuItem353, Me.MenuItem84, Me.MenuItem58, Me.MenuItem72, Me.MenuItem74, Me.MenuItem112, Me.MenuItem363, Me.MenuItem121, Me.MenuItem111, Me.MenuItem52, Me.MenuItem127, Me.MenuItem196, Me.MenuItem243, Me.MenuItem308})
        Me.MenuItem40.Name = "MenuItem40"
        resources.ApplyResources(Me.MenuItem40, "MenuItem40")
        Me.MenuItem40.Tag = "MenuItem40"
        '
        'MenuItem68
        '
        Me.MenuItem68.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem145, Me.MenuItem170, Me.MenuItem146, Me.MenuItem44, Me.MenuItem171, Me.MenuItem158, Me.MenuItem195, Me.MenuItem226, Me.MenuItem231, Me.MenuItem267})
        Me.MenuItem68.Name = "MenuItem68"
        resources.ApplyResources(Me.MenuItem68, "MenuItem68")
        Me.MenuItem68.Tag = "MenuItem68"
        '
        'MenuItem145
        '
        Me.MenuItem145.Name = "MenuItem145"
        resources.ApplyResources(Me.MenuItem145, "MenuItem145")
        Me.MenuItem145.Tag = "MenuItem145"
        '
        'MenuItem170
        '
        Me.MenuItem170.Name = "MenuItem170"
        resources.ApplyResources(Me.MenuItem170, "MenuItem170")
        Me.MenuItem170.Tag = "MenuItem170"
        '
        'MenuItem146
        '
        Me.MenuItem146.Name = "MenuItem146"
        resources.ApplyResources(Me.MenuItem146, "MenuItem146")
        Me.MenuItem146.Tag = "MenuItem146"
        '
        'MenuItem44
        '
        Me.MenuItem44.Name = "MenuItem44"
        resources.ApplyResources(Me.MenuItem44, "MenuItem44")
        Me.MenuItem44.Tag = "MenuItem44"
        '
        'MenuItem171
        '
        Me.MenuItem171.Name = "MenuItem171"
        resources.ApplyResources(Me.MenuItem171, "MenuItem171")
        Me.MenuItem171.Tag = "MenuItem171"
        '
        'MenuItem158
        '
        Me.MenuItem158.Name = "MenuItem158"
        resources.ApplyResources(Me.MenuItem158, "MenuItem158")
        Me.MenuItem158.Tag = "MenuItem158"
        '
        'MenuItem195
        '
        Me.MenuItem195.Name = "MenuItem195"
        resources.ApplyResources(Me.MenuItem195, "MenuItem195")
        Me.MenuItem195.Tag = "MenuItem195"
        '
        'MenuItem226
        '
        Me.MenuItem226.Name = "MenuItem226"
        resources.ApplyResources(Me.MenuItem226, "MenuItem226")
        Me.MenuItem226.Tag = "MenuItem226"
        '
        'MenuItem231
        '
        Me.MenuItem231.Name = "MenuItem231"
        resources.ApplyResources(Me.MenuItem231, "MenuItem231")
        Me.MenuItem231.Tag = "MenuItem231"
        '
        'MenuItem267
        '
        Me.MenuItem267.Name = "MenuItem267"
        resources.ApplyResources(Me.MenuItem267, "MenuItem267")
        Me.MenuItem267.Tag = "MenuItem267"
        '
        'MenuItem57
        '
        Me.MenuItem57.Name = "MenuItem57"
        resources.ApplyResources(Me.MenuItem57, "MenuItem57")
        Me.MenuItem57.Tag = "MenuItem57"
        '
        'MenuItem142
        '
        Me.MenuItem142.Name = "MenuItem142"
        resources.ApplyResources(Me.MenuItem142, "MenuItem142")
        Me.MenuItem142.Tag = "MenuItem142"
        '
        'MenuItem67
        '
        Me.MenuItem67.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem185, Me.MenuItem186, Me.MenuItem200, Me.MenuItem227, Me.MenuItem242, Me.MenuItem245, Me.MenuItem350, Me.MenuItem357, Me.MenuItem360})
        Me.MenuItem67.Name = "MenuItem67"
        resources.ApplyResources(Me.MenuItem67, "MenuItem67")
        Me.MenuItem67.Tag = "MenuItem67"
        '
        'MenuItem185
        '
        Me.MenuItem185.Name = "MenuItem185"
        resources.ApplyResources(Me.MenuItem185, "MenuItem185")
        Me.MenuItem185.Tag = "MenuItem185"
        '
        'MenuItem186
        '
        Me.MenuItem186.Name = "MenuItem186"
        resources.ApplyResources(Me.MenuItem186, "MenuItem186")
        Me.MenuItem186.Tag = "MenuItem186"
        '
        'MenuItem200
        '
        Me.MenuItem200.Name = "MenuItem200"
        resources.ApplyResources(Me.MenuItem200, "MenuItem200")
        Me.MenuItem200.Tag = "MenuItem200"
        '
        'MenuItem227
        '
        Me.MenuItem227.Name = "MenuItem227"
        resources.ApplyResources(Me.MenuItem227, "MenuItem227")
        Me.MenuItem227.Tag = "MenuItem227"
        '
        'MenuItem242
        '
        Me.MenuItem242.Name = "MenuItem242"
        resources.ApplyResources(Me.MenuItem242, "MenuItem242")
        Me.MenuItem242.Tag = "MenuItem242"
        '
        'MenuItem245
        '
        Me.MenuItem245.Name = "MenuItem245"
        resources.ApplyResources(Me.MenuItem245, "MenuItem245")
        Me.MenuItem245.Tag = "MenuItem245"
        '
        'MenuItem350
        '
        Me.MenuItem350.Name = "MenuItem350"
        resources.ApplyResources(Me.MenuItem350, "MenuItem350")
        Me.MenuItem350.Tag = "MenuItem350"
        '
        'MenuItem357
        '
        Me.MenuItem357.Name = "MenuItem357"
        resources.ApplyResources(Me.MenuItem357, "MenuItem357")
        Me.MenuItem357.Tag = "MenuItem357"
        '
        'MenuItem360
        '
        Me.MenuItem360.Name = "MenuItem360"
        resources.ApplyResources(Me.MenuItem360, "MenuItem360")
        Me.MenuItem360.Tag = "MenuItem360"
        '
        'MenuItem69
        '
        Me.MenuItem69.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem338, Me.MenuItem339})
        Me.MenuItem69.Name = "MenuItem69"
        resources.ApplyResources(Me.MenuItem69, "MenuItem69")
        Me.MenuItem69.Tag = "MenuItem69"
        '
        'MenuItem338
        '
        Me.MenuItem338.Name = "MenuItem338"
        resources.ApplyResources(Me.MenuItem338, "MenuItem338")
        Me.MenuItem338.Tag = "MenuItem338"
        '
        'MenuItem339
        '
        Me.MenuItem339.Name = "MenuItem339"
        resources.ApplyResources(Me.MenuItem339, "MenuItem339")
        Me.MenuItem339.Tag = "MenuItem339"
        '
        'MenuItem70
        '
        Me.MenuItem70.Name = "MenuItem70"
        resources.ApplyResources(Me.MenuItem70, "MenuItem70")
        Me.MenuItem70.Tag = "MenuItem70"
        '
        'MenuItem334
        '
        Me.MenuItem334.Name = "MenuItem334"
        resources.ApplyResources(Me.MenuItem334, "MenuItem334")
        Me.MenuItem334.Tag = "MenuItem334"
        '
        'MenuItem71
        '
        Me.MenuItem71.Name = "MenuItem71"
        resources.ApplyResources(Me.MenuItem71, "MenuItem71")
        Me.MenuItem71.Tag = "MenuItem71"
        '
        'MenuItem248
        '
        Me.MenuItem248.Name = "MenuItem248"
        resources.ApplyResources(Me.MenuItem248, "MenuItem248")
        Me.MenuItem248.Tag = "MenuItem248"
        '
        'MenuItem147
        '
        Me.MenuItem147.Name = "MenuItem147"
        resources.ApplyResources(Me.MenuItem147, "MenuItem147")
        Me.MenuItem147.Tag = "MenuItem147"
        '
        'MenuItem358
        '
        Me.MenuItem358.Name = "MenuItem358"
        resources.ApplyResources(Me.MenuItem358, "MenuItem358")
        Me.MenuItem358.Tag = "MenuItem358"
        '
        'MenuItem83
        '
        Me.MenuItem83.Name = "MenuItem83"
        resources.ApplyResources(Me.MenuItem83, "MenuItem83")
        Me.MenuItem83.Tag = "MenuItem83"
        '
        'MenuItem352
        '
        Me.MenuItem352.Name = "MenuItem352"
        resources.ApplyResources(Me.MenuItem352, "MenuItem352")
        Me.MenuItem352.Tag = "MenuItem352"
        '
        'MenuItem353
        '
        Me.MenuItem353.Name = "MenuItem353"
        resources.ApplyResources(Me.MenuItem353, "MenuItem353")
        Me.MenuItem353.Tag = "MenuItem353"
        '
        'MenuItem84
        '
        Me.MenuItem84.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem85, Me.MenuItem86, Me.MenuItem192, Me.MenuItem228, Me.MenuItem234, Me.MenuItem105, Me.MenuItem356, Me.MenuItem364})
        Me.MenuItem84.Name = "MenuItem84"
        resources.ApplyResources(Me.MenuItem84, "MenuItem84")
        Me.MenuItem84.Tag = "MenuItem84"
        '
        'MenuItem85
        '
        Me.MenuItem85.Name = "MenuItem85"
        resources.ApplyResources(Me.MenuItem85, "MenuItem85")
        Me.MenuItem85.Tag = "MenuItem85"
        '
        'MenuItem86
        '
        Me.MenuItem86.Name = "MenuItem86"
        resources.ApplyResources(Me.MenuItem86, "MenuItem86")
        Me.MenuItem86.Tag = "MenuItem86"
        '
        'MenuItem192
        '
        Me.MenuItem192.Name = "MenuItem192"
        resources.ApplyResources(Me.MenuItem192, "MenuItem192")
        Me.MenuItem192.Tag = "MenuItem192"
        '
        'MenuItem228
        '
        Me.MenuItem228.Name = "MenuItem228"
        resources.ApplyResources(Me.MenuItem228, "MenuItem228")
        Me.MenuItem228.Tag = "MenuItem228"
        '
        'MenuItem234
        '
        Me.MenuItem234.Name = "MenuItem234"
        resources.ApplyResources(Me.MenuItem234, "MenuItem234")
        Me.MenuItem234.Tag = "MenuItem234"
        '
        'MenuItem105
        '
        Me.MenuItem105.Name = "MenuItem105"
        resources.ApplyResources(Me.MenuItem105, "MenuItem105")
        Me.MenuItem105.Tag = "MenuItem105"
        '
        'MenuItem356
        '
        Me.MenuItem356.Name = "MenuItem356"
        resources.ApplyResources(Me.MenuItem356, "MenuItem356")
        Me.MenuItem356.Tag = "MenuItem356"
        '
        'MenuItem364
        '
        Me.MenuItem364.Name = "MenuItem364"
        resources.ApplyResources(Me.MenuItem364, "MenuItem364")
        Me.MenuItem364.Tag = "MenuItem364"
        '
        'MenuItem58
        '
        Me.MenuItem58.Name = "MenuItem58"
        resources.ApplyResources(Me.MenuItem58, "MenuItem58")
        Me.MenuItem58.Tag = "MenuItem58"
        '
        'MenuItem72
        '
        Me.MenuItem72.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem95})
        Me.MenuItem72.Name = "MenuItem72"
        resources.ApplyResources(Me.MenuItem72, "MenuItem72")
        Me.MenuItem72.Tag = "MenuItem72"
        '
        'MenuItem95
        '
        Me.MenuItem95.Name = "MenuItem95"
        resources.ApplyResources(Me.MenuItem95, "MenuItem95")
        Me.MenuItem95.Tag = "MenuItem95"
        '
        'MenuItem74
        '
        Me.MenuItem74.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem77})
        Me.MenuItem74.Name = "MenuItem74"
        resources.ApplyResources(Me.MenuItem74, "MenuItem74")
        Me.MenuItem74.Tag = "MenuItem74"
        '
        'MenuItem77
        '
        Me.MenuItem77.Name = "MenuItem77"
        resources.ApplyResources(Me.MenuItem77, "MenuItem77")
        Me.MenuItem77.Tag = "MenuItem77"
        '
        'MenuItem112
        '
        Me.MenuItem112.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem113, Me.MenuItem114})
        Me.MenuItem112.Name = "MenuItem112"
        resources.ApplyResources(Me.MenuItem112, "MenuItem112")
        Me.MenuItem112.Tag = "MenuItem112"
        '
        'MenuItem113
        '
        Me.MenuItem113.Name = "MenuItem113"
        resources.ApplyResources(Me.MenuItem113, "MenuItem113")
        Me.MenuItem113.Tag = "MenuItem113"
        '
        'MenuItem114
        '
        Me.MenuItem114.Name = "MenuItem114"
        resources.ApplyResources(Me.MenuItem114, "MenuItem114")
        Me.MenuItem114.Tag = "MenuItem114"
        '
        'MenuItem363
        '
        Me.MenuItem363.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem96, Me.MenuItem368})
        Me.MenuItem363.Name = "MenuItem363"
        resources.ApplyResources(Me.MenuItem363, "MenuItem363")
        Me.MenuItem363.Tag = "MenuItem363"
        '
        'MenuItem96
        '
        Me.MenuItem96.Name = "MenuItem96"
        resources.ApplyResources(Me.MenuItem96, "MenuItem96")
        Me.MenuItem96.Tag = "MenuItem96"
        '
        'MenuItem368
        '
        Me.MenuItem368.Name = "MenuItem368"
        resources.ApplyResources(Me.MenuItem368, "MenuItem368")
        Me.MenuItem368.Tag = "MenuItem368"
        '
        'MenuItem121
        '
        Me.MenuItem121.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem110, Me.MenuItem120, Me.MenuItem122})
        Me.MenuItem121.Name = "MenuItem121"
        resources.ApplyResources(Me.MenuItem121, "MenuItem121")
        Me.MenuItem121.Tag = "MenuItem121"
        '
        'MenuItem122
        '
        Me.MenuItem122.Name = "MenuItem122"
        resources.ApplyResources(Me.MenuItem122, "MenuItem122")
        Me.MenuItem122.Tag = "MenuItem122"
        '
        'MenuItem107
        '
        Me.MenuItem107.Name = "MenuItem107"
        resources.ApplyResources(Me.MenuItem107, "MenuItem107")
        Me.MenuItem107.Tag = "MenuItem107"
        '
        'MenuItem110
        '
        Me.MenuItem110.Name = "MenuItem110"
        resources.ApplyResources(Me.MenuItem110, "MenuItem110")
        Me.MenuItem110.Tag = "MenuItem110"
        '
        'MenuItem120
        '
        Me.MenuItem120.Name = "MenuItem120"
        resources.ApplyResources(Me.MenuItem120, "MenuItem120")
        Me.MenuItem120.Tag = "MenuItem120"
        '
        'MenuItem111
        '
        Me.MenuItem111.Name = "MenuItem111"
        resources.ApplyResources(Me.MenuItem111, "MenuItem111")
        Me.MenuItem111.Tag = "MenuItem111"
        '
        'MenuItem52
        '
        Me.MenuItem52.Name = "MenuItem52"
        resources.ApplyResources(Me.MenuItem52, "MenuItem52")
        Me.MenuItem52.Tag = "MenuItem52"
        '
        'MenuItem127
        '
        Me.MenuItem127.Name = "MenuItem127"
        resources.ApplyResources(Me.MenuItem127, "MenuItem127")
        Me.MenuItem127.Tag = "MenuItem127"
        '
        'MenuItem196
        '
        Me.MenuItem196.Name = "MenuItem196"
        resources.ApplyResources(Me.MenuItem196, "MenuItem196")
        Me.MenuItem196.Tag = "MenuItem196"
        '
        'MenuItem243
        '
        Me.MenuItem243.Name = "MenuItem243"
        resources.ApplyResources(Me.MenuItem243, "MenuItem243")
        Me.MenuItem243.Tag = "MenuItem243"
        '
        'MenuItem308
        '
        Me.MenuItem308.Name = "MenuItem308"
        resources.ApplyResources(Me.MenuItem308, "MenuItem308")
        Me.MenuItem308.Tag = "MenuItem308"
        '
        'MenuItem46
        '
        Me.MenuItem46.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem13, Me.MenuItem56, Me.MenuItem39, Me.MenuItem51, Me.MenuItem54, Me.MenuItem93, Me.MenuItem55, Me.MenuItem317, Me.MenuItem48, Me.MenuItem49, Me.MenuItem47, Me.MenuItem193, Me.MenuItem208, Me.MenuItem218, Me.MenuItem223, Me.MenuItem251})
        Me.MenuItem46.Name = "MenuItem46"
        resources.ApplyResources(Me.MenuItem46, "MenuItem46")
        Me.MenuItem46.Tag = "MenuItem46"
        '
        'MenuItem13
        '
        Me.MenuItem13.Name = "MenuItem13"
        resources.ApplyResources(Me.MenuItem13, "MenuItem13")
        Me.MenuItem13.Tag = "MenuItem13"
        '
        'MenuItem56
        '
        Me.MenuItem56.Name = "MenuItem56"
        resources.ApplyResources(Me.MenuItem56, "MenuItem56")
        Me.MenuItem56.Tag = "MenuItem56"
        '
        'MenuItem39
        '
        Me.MenuItem39.Name = "MenuItem39"
        resources.ApplyResources(Me.MenuItem39, "MenuItem39")
        Me.MenuItem39.Tag = "MenuItem39"
        '
        'MenuItem51
        '
        Me.MenuItem51.Name = "MenuItem51"
        resources.ApplyResources(Me.MenuItem51, "MenuItem51")
        Me.MenuItem51.Tag = "MenuItem51"
        '
        'MenuItem54
        '
        Me.MenuItem54.Name = "MenuItem54"
        resources.ApplyResources(Me.MenuItem54, "MenuItem54")
        Me.MenuItem54.Tag = "MenuItem54"
        '
        'MenuItem93
        '
        Me.MenuItem93.Name = "MenuItem93"
        resources.ApplyResources(Me.MenuItem93, "MenuItem93")
        Me.MenuItem93.Tag = "MenuItem93"
        '
        'MenuItem55
        '
        Me.MenuItem55.Name = "MenuItem55"
        resources.ApplyResources(Me.MenuItem55, "MenuItem55")
        Me.MenuItem55.Tag = "MenuItem55"
        '
        'MenuItem317
        '
        Me.MenuItem317.Name = "MenuItem317"
        resources.ApplyResources(Me.MenuItem317, "MenuItem317")
        Me.MenuItem317.Tag = "MenuItem317"
        '
        'MenuItem48
        '
        Me.MenuItem48.Name = "MenuItem48"
        resources.ApplyResources(Me.MenuItem48, "MenuItem48")
        Me.MenuItem48.Tag = "MenuItem48"
        '
        'MenuItem49
        '
        Me.MenuItem49.Name = "MenuItem49"
        resources.ApplyResources(Me.MenuItem49, "MenuItem49")
        Me.MenuItem49.Tag = "MenuItem49"
        '
        'MenuItem47
        '
        Me.MenuItem47.Name = "MenuItem47"
        resources.ApplyResources(Me.MenuItem47, "MenuItem47")
        Me.MenuItem47.Tag = "MenuItem47"
        '
        'MenuItem193
        '
        Me.MenuItem193.Name = "MenuItem193"
        resources.ApplyResources(Me.MenuItem193, "MenuItem193")
        Me.MenuItem193.Tag = "MenuItem193"
        '
        'MenuItem208
        '
        Me.MenuItem208.Name = "MenuItem208"
        resources.ApplyResources(Me.MenuItem208, "MenuItem208")
        Me.MenuItem208.Tag = "MenuItem208"
        '
        'MenuItem218
        '
        Me.MenuItem218.Name = "MenuItem218"
        resources.ApplyResources(Me.MenuItem218, "MenuItem218")
        Me.MenuItem218.Tag = "MenuItem218"
        '
        'MenuItem223
        '
        Me.MenuItem223.Name = "MenuItem223"
        resources.ApplyResources(Me.MenuItem223, "MenuItem223")
        Me.MenuItem223.Tag = "MenuItem223"
        '
        'MenuItem251
        '
        Me.MenuItem251.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem253})
        Me.MenuItem251.Name = "MenuItem251"
        resources.ApplyResources(Me.MenuItem251, "MenuItem251")
        Me.MenuItem251.Tag = "MenuItem251"
        '
        'MenuItem253
        '
        Me.MenuItem253.Name = "MenuItem253"
        resources.ApplyResources(Me.MenuItem253, "MenuItem253")
        Me.MenuItem253.Tag = "MenuItem253"
        '
        'MenuItem36
        '
        Me.MenuItem36.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem37, Me.MenuItem38, Me.MenuItem173, Me.MenuItem176, Me.MenuItem175, Me.MenuItem174, Me.MenuItem172, Me.MenuItem117, Me.MenuItem73, Me.MenuItem144, Me.MenuItem189, Me.MenuItem204, Me.MenuItem205, Me.MenuItem206, Me.MenuItem216, Me.MenuItem217, Me.MenuItem219, Me.MenuItem221, Me.MenuItem225, Me.MenuItem230, Me.MenuItem232, Me.MenuItem247, Me.MenuItem257, Me.MenuItem265, Me.MenuItem333})
        Me.MenuItem36.Name = "MenuItem36"
        resources.ApplyResources(Me.MenuItem36, "MenuItem36")
        Me.MenuItem36.Tag = "MenuItem36"
        '
        'MenuItem37
        '
        Me.MenuItem37.Name = "MenuItem37"
        resources.ApplyResources(Me.MenuItem37, "MenuItem37")
        Me.MenuItem37.Tag = "MenuItem37"
        '
        'MenuItem38
        '
        Me.MenuItem38.Name = "MenuItem38"
        resources.ApplyResources(Me.MenuItem38, "MenuItem38")
        Me.MenuItem38.Tag = "MenuItem38"
        '
        'MenuItem173
        '
        Me.MenuItem173.Name = "MenuItem173"
        resources.ApplyResources(Me.MenuItem173, "MenuItem173")
        Me.MenuItem173.Tag = "MenuItem173"
        '
        'MenuItem176
        '
        Me.MenuItem176.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem177})
        Me.MenuItem176.Name = "MenuItem176"
        resources.ApplyResources(Me.MenuItem176, "MenuItem176")
        Me.MenuItem176.Tag = "MenuItem176"
        '
        'MenuItem177
        '
        Me.MenuItem177.Name = "MenuItem177"
        resources.ApplyResources(Me.MenuItem177, "MenuItem177")
        Me.MenuItem177.Tag = "MenuItem177"
        '
        'MenuItem175
        '
        Me.MenuItem175.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem179})
        Me.MenuItem175.Name = "MenuItem175"
        resources.ApplyResources(Me.MenuItem175, "MenuItem175")
        Me.MenuItem175.Tag = "MenuItem175"
        '
        'MenuItem179
        '
        Me.MenuItem179.Name = "MenuItem179"
        resources.ApplyResources(Me.MenuItem179, "MenuItem179")
        Me.MenuItem179.Tag = "MenuItem179"
        '
        'MenuItem174
        '
        Me.MenuItem174.Name = "MenuItem174"
        resources.ApplyResources(Me.MenuItem174, "MenuItem174")
        Me.MenuItem174.Tag = "MenuItem174"
        '
        'MenuItem172
        '
        Me.MenuItem172.Name = "MenuItem172"
        resources.ApplyResources(Me.MenuItem172, "MenuItem172")
        Me.MenuItem172.Tag = "MenuItem172"
        '
        'MenuItem117
        '
        Me.MenuItem117.Name = "MenuItem117"
        resources.ApplyResources(Me.MenuItem117, "MenuItem117")
        Me.MenuItem117.Tag = "MenuItem117"
        '
        'MenuItem73
        '
        Me.MenuItem73.Name = "MenuItem73"
        resources.ApplyResources(Me.MenuItem73, "MenuItem73")
        Me.MenuItem73.Tag = "MenuItem73"
        '
        'MenuItem144
        '
        Me.MenuItem144.Name = "MenuItem144"
        resources.ApplyResources(Me.MenuItem144, "MenuItem144")
        Me.MenuItem144.Tag = "MenuItem144"
        '
        'MenuItem189
        '
        Me.MenuItem189.Name = "MenuItem189"
        resources.ApplyResources(Me.MenuItem189, "MenuItem189")
        Me.MenuItem189.Tag = "MenuItem189"
        '
        'MenuItem204
        '
        Me.MenuItem204.Name = "MenuItem204"
        resources.ApplyResources(Me.MenuItem204, "MenuItem204")
        Me.MenuItem204.Tag = "MenuItem204"
        '
        'MenuItem205
        '
        Me.MenuItem205.Name = "MenuItem205"
        resources.ApplyResources(Me.MenuItem205, "MenuItem205")
        Me.MenuItem205.Tag = "MenuItem205"
        '
        'MenuItem206
        '
        Me.MenuItem206.Name = "MenuItem206"
        resources.ApplyResources(Me.MenuItem206, "MenuItem206")
        Me.MenuItem206.Tag = "MenuItem206"
        '
        'MenuItem216
        '
        Me.MenuItem216.Name = "MenuItem216"
        resources.ApplyResources(Me.MenuItem216, "MenuItem216")
        Me.MenuItem216.Tag = "MenuItem216"
        '
        'MenuItem217
        '
        Me.MenuItem217.Name = "MenuItem217"
        resources.ApplyResources(Me.MenuItem217, "MenuItem217")
        Me.MenuItem217.Tag = "MenuItem217"
        '
        'MenuItem219
        '
        Me.MenuItem219.Name = "MenuItem219"
        resources.ApplyResources(Me.MenuItem219, "MenuItem219")
        Me.MenuItem219.Tag = "MenuItem219"
        '
        'MenuItem221
        '
        Me.MenuItem221.Name = "MenuItem221"
        resources.ApplyResources(Me.MenuItem221, "MenuItem221")
        Me.MenuItem221.Tag = "MenuItem221"
        '
        'MenuItem225
        '
        Me.MenuItem225.Name = "MenuItem225"
        resources.ApplyResources(Me.MenuItem225, "MenuItem225")
        Me.MenuItem225.Tag = "MenuItem225"
        '
        'MenuItem230
        '
        Me.MenuItem230.Name = "MenuItem230"
        resources.ApplyResources(Me.MenuItem230, "MenuItem230")
        Me.MenuItem230.Tag = "MenuItem230"
        '
        'MenuItem232
        '
        Me.MenuItem232.Name = "MenuItem232"
        resources.ApplyResources(Me.MenuItem232, "MenuItem232")
        Me.MenuItem232.Tag = "MenuItem232"
        '
        'MenuItem247
        '
        Me.MenuItem247.Name = "MenuItem247"
        resources.ApplyResources(Me.MenuItem247, "MenuItem247")
        Me.MenuItem247.Tag = "MenuItem247"
        '
        'MenuItem257
        '
        Me.MenuItem257.Name = "MenuItem257"
        resources.ApplyResources(Me.MenuItem257, "MenuItem257")
        Me.MenuItem257.Tag = "MenuItem257"
        '
        'MenuItem265
        '
        Me.MenuItem265.Name = "MenuItem265"
        resources.ApplyResources(Me.MenuItem265, "MenuItem265")
        Me.MenuItem265.Tag = "MenuItem265"
        '
        'MenuItem333
        '
        Me.MenuItem333.Name = "MenuItem333"
        resources.ApplyResources(Me.MenuItem333, "MenuItem333")
        Me.MenuItem333.Tag = "MenuItem333"
        '
        'MenuItem42
        '
        Me.MenuItem42.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem41, Me.MenuItem369, Me.MenuItem66, Me.MenuItem115, Me.MenuItem116, Me.MenuItem45})
        Me.MenuItem42.Name = "MenuItem42"
        resources.ApplyResources(Me.MenuItem42, "MenuItem42")
        Me.MenuItem42.Tag = "MenuItem42"
        '
        'MenuItem41
        '
        Me.MenuItem41.Name = "MenuItem41"
        resources.ApplyResources(Me.MenuItem41, "MenuItem41")
        Me.MenuItem41.Tag = "MenuItem41"
        '
        'MenuItem369
        '
        Me.MenuItem369.Name = "MenuItem369"
        resources.ApplyResources(Me.MenuItem369, "MenuItem369")
        Me.MenuItem369.Tag = "MenuItem369"
        '
        'MenuItem66
        '
        Me.MenuItem66.Name = "MenuItem66"
        resources.ApplyResources(Me.MenuItem66, "MenuItem66")
        Me.MenuItem66.Tag = "MenuItem66"
        '
        'MenuItem115
        '
        Me.MenuItem115.Name = "MenuItem115"
        resources.ApplyResources(Me.MenuItem115, "MenuItem115")
        Me.MenuItem115.Tag = "MenuItem115"
        '
        'MenuItem116
        '
        Me.MenuItem116.Name = "MenuItem116"
        resources.ApplyResources(Me.MenuItem116, "MenuItem116")
        Me.MenuItem116.Tag = "MenuItem116"
        '
        'MenuItem45
        '
        Me.MenuItem45.Name = "MenuItem45"
        resources.ApplyResources(Me.MenuItem45, "MenuItem45")
        Me.MenuItem45.Tag = "MenuItem45"
        '
        'MenuItem266
        '
        Me.MenuItem266.Name = "MenuItem266"
        resources.ApplyResources(Me.MenuItem266, "MenuItem266")
        Me.MenuItem266.Tag = "MenuItem266"
        '
        'MenuItem300
        '
        Me.MenuItem300.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem301, Me.MenuItem302, Me.MenuItem303, Me.MenuItem304})
        Me.MenuItem300.Name = "MenuItem300"
        resources.ApplyResources(Me.MenuItem300, "MenuItem300")
        Me.MenuItem300.Tag = "MenuItem300"
        '
        'MenuItem301
        '
        Me.MenuItem301.Name = "MenuItem301"
        resources.ApplyResources(Me.MenuItem301, "MenuItem301")
        Me.MenuItem301.Tag = "MenuItem301"
        '
        'MenuItem302
        '
        Me.MenuItem302.Name = "MenuItem302"
        resources.ApplyResources(Me.MenuItem302, "MenuItem302")
        Me.MenuItem302.Tag = "MenuItem302"
        '
        'MenuItem303
        '
        Me.MenuItem303.Name = "MenuItem303"
        resources.ApplyResources(Me.MenuItem303, "MenuItem303")
        Me.MenuItem303.Tag = "MenuItem303"
        '
        'MenuItem304
        '
        Me.MenuItem304.Name = "MenuItem304"
        resources.ApplyResources(Me.MenuItem304, "MenuItem304")
        Me.MenuItem304.Tag = "MenuItem304"
        '
        'SimpleButton1
        '
        resources.ApplyResources(Me.SimpleButton1, "SimpleButton1")
        Me.SimpleButton1.Appearance.Font = CType(resources.GetObject("SimpleButton1.Appearance.Font"), System.Drawing.Font)
        Me.SimpleButton1.Appearance.ForeColor = CType(resources.GetObject("SimpleButton1.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.YukarıdaToolStripMenuItem1, Me.AşağıdaToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'YukarıdaToolStripMenuItem1
        '
        Me.YukarıdaToolStripMenuItem1.Name = "YukarıdaToolStripMenuItem1"
        resources.ApplyResources(Me.YukarıdaToolStripMenuItem1, "YukarıdaToolStripMenuItem1")
        '
        'AşağıdaToolStripMenuItem1
        '
        Me.AşağıdaToolStripMenuItem1.Name = "AşağıdaToolStripMenuItem1"
        resources.ApplyResources(Me.AşağıdaToolStripMenuItem1, "AşağıdaToolStripMenuItem1")
        '
        'Button18
        '
        resources.ApplyResources(Me.Button18, "Button18")
        Me.Button18.Name = "Button18"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Timer2
        '
        Me.Timer2.Interval = 30000
        '
        'Button19
        '
        resources.ApplyResources(Me.Button19, "Button19")
        Me.Button19.Name = "Button19"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Ana
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Ana_Menu)
        Me.Controls.Add(Me.Splitter2)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel4)
        Me.DoubleBuffered = True
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.Ana_Menu
        Me.Name = "Ana"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.MESAJVAR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dil_bayrak, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.PictureBox1.ResumeLayout(False)
        CType(Me.PB_AC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_KAPA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Ana_Menu.ResumeLayout(False)
        Me.Ana_Menu.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
