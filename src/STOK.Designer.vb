Partial Class STOK
    Inherits System.Windows.Forms.Form

    'Windows Form Tasarımcısı tarafından gerekli
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents L_ANA_BIRIM As System.Windows.Forms.Label
    Friend WithEvents L_Adi As System.Windows.Forms.Label
    Friend WithEvents L_Kod As System.Windows.Forms.Label
    Friend WithEvents KKON As System.Windows.Forms.Label
    Friend WithEvents K_ID As System.Windows.Forms.Label
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_ARA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_YENI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_STOK_TURU As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents L_OZEL_KOD As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_BIR_BIRIM As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_IKI_BIRIM As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents L_ETIC_ADI As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents L_ETIC_KOD As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents L_DIG_MAX_STOK As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents L_DIG_MIN_STOK As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents L_DIG_ABC_KOD As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents B_DIG_UYGULA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents L_Top_Cik As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents L_Top_Gir As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents L_Top_Kalan As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents L_DIG_CIKIS As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents L_DIG_GIRIS As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents L_DIG_KALAN As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents L_Alternatif_Adi As System.Windows.Forms.Label
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents L_BARKOD As System.Windows.Forms.Label
    Friend WithEvents B_RAPOR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents L_GRUP1 As System.Windows.Forms.Label
    Friend WithEvents L_GRUP2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents B_FIYAT_BILGI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents L_BAR_TAS_DOSYA As System.Windows.Forms.Label
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents L_BAR_BAS_ADET As System.Windows.Forms.Label
    Friend WithEvents B_BARKOD_BAS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents L_AL_FIYAT As System.Windows.Forms.Label
    Friend WithEvents L_SAT_FIYAT As System.Windows.Forms.Label
    Friend WithEvents L_SAT_POL As System.Windows.Forms.Label
    Friend WithEvents L_AL_POL As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents L_FIY_CARP As System.Windows.Forms.Label
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents L_ETIC_ESER As System.Windows.Forms.Label
    Friend WithEvents L_ETIC_SATICI As System.Windows.Forms.Label
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents Button12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents L_MUH_ALIM As System.Windows.Forms.Label
    Friend WithEvents L_MUH_SATIS As System.Windows.Forms.Label
    Friend WithEvents L_MUH_SARF As System.Windows.Forms.Label
    Friend WithEvents L_MUH_FIRE As System.Windows.Forms.Label
    Friend WithEvents L_MUH_URGIR As System.Windows.Forms.Label
    Friend WithEvents L_MUH_ALIADE As System.Windows.Forms.Label
    Friend WithEvents L_MUH_SATIADE As System.Windows.Forms.Label
    Friend WithEvents L_MUH_DIGERGIR As System.Windows.Forms.Label
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents Button14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button15 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button16 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button17 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button19 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button20 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button21 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button22 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button26 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_H_TARIH_ARALIK As System.Windows.Forms.Label
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents L_H_CARI_KOD As System.Windows.Forms.Label
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents Button30 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents L_EK_BARKOD As System.Windows.Forms.Label
    Friend WithEvents TextBox64 As System.Windows.Forms.TextBox
    Friend WithEvents Button31 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button32 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_ETIC_KRESIM As System.Windows.Forms.Label
    Friend WithEvents L_ETIC_BRESIM As System.Windows.Forms.Label
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox66 As System.Windows.Forms.TextBox
    Friend WithEvents Button33 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button34 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button35 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button36 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_MUH_HESAP As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents L_OZ_FI_1 As System.Windows.Forms.Label
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents L_OZ_FI_2 As System.Windows.Forms.Label
    Friend WithEvents L_OZ_FI_3 As System.Windows.Forms.Label
    Friend WithEvents L_OZ_FI_4 As System.Windows.Forms.Label
    Friend WithEvents L_OZ_FI_5 As System.Windows.Forms.Label
    Friend WithEvents L_OZ_FI_6 As System.Windows.Forms.Label
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox72 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents B_LISTE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_DIG_SEC_DEPO As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents B_KOPYALA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_YAPISTIR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents L_H_DEPO_SEC As System.Windows.Forms.Label
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents L_DIG_SAY_SONUC As System.Windows.Forms.Label
    Friend WithEvents TextBox74 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents B_ISLEM_GERCEK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents C_BARKOD As System.Windows.Forms.ComboBox
    Friend WithEvents B_DETAY_GOR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_RAF_YERI As System.Windows.Forms.Label
    Friend WithEvents TextBox79 As System.Windows.Forms.TextBox
    Friend WithEvents L_GRUP5 As System.Windows.Forms.Label
    Friend WithEvents L_GRUP6 As System.Windows.Forms.Label
    Friend WithEvents TextBox81 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox82 As System.Windows.Forms.TextBox
    Friend WithEvents L_BAR_KOP_SAY As System.Windows.Forms.Label
    Friend WithEvents TextBox83 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox16_1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox17_1 As System.Windows.Forms.ComboBox
    Friend WithEvents L_ETIC_PESFIYAT As System.Windows.Forms.Label
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents L_ETIC_VADEFIYAT As System.Windows.Forms.Label
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox76 As System.Windows.Forms.TextBox
    Friend WithEvents L_EXT_POS_KISIM As System.Windows.Forms.Label
    Friend WithEvents TextBox75 As System.Windows.Forms.TextBox
    Friend WithEvents L_EXT_TERAZI As System.Windows.Forms.Label
    Friend WithEvents Button25 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents L_EXT_OTV_KOD As System.Windows.Forms.Label
    Friend WithEvents L_GRUP3 As System.Windows.Forms.Label
    Friend WithEvents L_GRUP4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox20_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button24 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button23 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    Friend WithEvents B_EXT_YEDEKLE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGV5 As eyaz.XGrid
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents L_YAORT As System.Windows.Forms.Label
    Friend WithEvents L_FIFO As System.Windows.Forms.Label
    Friend WithEvents L_LIFO As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Tmetin2 As eyaz.Tmetin
    Friend WithEvents Tmetin1 As eyaz.Tmetin
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox25 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button18 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Tsayi8 As eyaz.Tsayi
    Friend WithEvents Tsayi7 As eyaz.Tsayi
    Friend WithEvents Tsayi6 As eyaz.Tsayi
    Friend WithEvents Tsayi5 As eyaz.Tsayi
    Friend WithEvents Tsayi4 As eyaz.Tsayi
    Friend WithEvents Tsayi3 As eyaz.Tsayi
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Button65 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button64 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button27 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Button28 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button29 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckBox_Int_Aktif As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents EKKON As System.Windows.Forms.Label
    Friend WithEvents ERESIM As System.Windows.Forms.Label
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Button37 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents Button38 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button39 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox26 As System.Windows.Forms.ComboBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents ComboBox27 As System.Windows.Forms.ComboBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Tsayi2 As eyaz.Tsayi
    Friend WithEvents Tsayi1 As eyaz.Tsayi
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DG3 As eyaz.XGrid
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents DGV2 As eyaz.XGrid
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_BOYGRUP As System.Windows.Forms.ComboBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox77 As System.Windows.Forms.TextBox
    Friend WithEvents Tsayi10 As eyaz.Tsayi
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Tsayi9 As eyaz.Tsayi
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents SimpleButton13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents XGrid3 As eyaz.XGrid
    Friend WithEvents SimpleButton14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Tmetin12 As eyaz.Tmetin
    Friend WithEvents Tmetin11 As eyaz.Tmetin
    Friend WithEvents Tmetin10 As eyaz.Tmetin
    Friend WithEvents Tmetin9 As eyaz.Tmetin
    Friend WithEvents Tmetin8 As eyaz.Tmetin
    Friend WithEvents Tmetin7 As eyaz.Tmetin
    Friend WithEvents Tmetin6 As eyaz.Tmetin
    Friend WithEvents Tmetin5 As eyaz.Tmetin
    Friend WithEvents Tmetin4 As eyaz.Tmetin
    Friend WithEvents Tmetin3 As eyaz.Tmetin
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents TNsayi2 As eyaz.TNsayi
    Friend WithEvents TNsayi7 As eyaz.TNsayi
    Friend WithEvents TNsayi6 As eyaz.TNsayi
    Friend WithEvents TNsayi5 As eyaz.TNsayi
    Friend WithEvents TNsayi4 As eyaz.TNsayi
    Friend WithEvents TNsayi3 As eyaz.TNsayi
    Friend WithEvents hf_6 As System.Windows.Forms.Label
    Friend WithEvents hf_5 As System.Windows.Forms.Label
    Friend WithEvents hf_4 As System.Windows.Forms.Label
    Friend WithEvents hf_3 As System.Windows.Forms.Label
    Friend WithEvents hf_2 As System.Windows.Forms.Label
    Friend WithEvents hf_1 As System.Windows.Forms.Label
#Region " YARDIMCI ÜRÜN TANIMLARI "

    Public Const ALANLAR As String = " a_id, a_kod, a_adi, a_birim, a_tur, a_ekod, a_eadi, a_okod," & _
                                     " a_1birim, a_1brmcar, a_2birim, a_2brmcar, a_alkdvor, a_sakdvor," & _
                                     " a_acik, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime," & _
                                     " a_giren, a_cikan, a_kalan, a_afiyat, a_sfiyat, a_flkul," & _
                                     " a_afliste, a_sfliste, a_aisk, a_sisk, a_aadi, a_barkod," & _
                                     " a_grup1, a_grup2, a_grup3, a_aon, a_son, a_afkurid, a_sfkurid," & _
                                     " a_fcarp, a_yazar, a_yayinevi, a_malim, a_muretim_giris," & _
                                     " a_malim_iade, a_mdiger_giris, a_malim_indirim, a_msatis, a_msarf," & _
                                     " a_mfire, a_msatis_iade, a_msatis_indirim, a_mdiger_cikis, a_otvid," & _
                                     " a_kresim, a_bresim, a_ofiyat1, a_ofiyat2, a_ofiyat3, a_ofiyat4," & _
                                     " a_ofiyat5, a_ofiyat6, a_ofkurid1, a_ofkurid2, a_ofkurid3," & _
                                     " a_ofkurid4, a_ofkurid5, a_ofkurid6, a_puan, a_tplu, a_ykasa," & _
                                     " a_bartip, a_marka, a_model, a_raf, a_grup4, a_grup5, a_grup6," & _
                                     " a_intpfiyat, a_intvfiyat, a_akpas, a_pesfkurid, a_vadfkurid," & _
                                     " a_mailkgilkc, a_mailkgilkctar, a_masongilkc, a_masongilkctar," & _
                                     " a_mayuragort, a_mayuragorttar, a_1brmbar, a_1brmfiy, a_1brmkurid," & _
                                     " a_2brmbar, a_2brmfiy, a_2brmkurid, a_oivy, a_mauretim, a_mauretimtar," & _
                                     " a_xen, a_xboy, a_xyuk, a_xagir, a_xrenk, a_xursur, a_selo, a_kdvdh," & _
                                     " a_opsgun, a_boyid, a_kulrenk, a_kulbeden, a_kulkavala, a_renkid," & _
                                     " a_renk, a_bedenid, a_beden, a_kavalaid, a_kavala, a_refstokid," & _
                                     " a_reftip, a_renkadi, a_bilgi1, a_bilgi2, a_bilgi3, a_bilgi4, a_bilgi5," & _
                                     " a_bilgi6, a_bilgi7, a_bilgi8, a_bilgi9, a_bilgi10, a_ofiyisk1," & _
                                     " a_ofiyisk2, a_ofiyisk3, a_ofiyisk4, a_ofiyisk5, a_ofiyisk6," & _
                                     " a_1brmbartip, a_2brmbartip, a_bilgi11, a_bilgi12, a_bilgi13," & _
                                     " a_bilgi14, a_bilgi15, a_bilgi16, a_bilgi17, a_bilgi18, a_bilgi19," & _
                                     " a_bilgi20, a_mafiyatfarki, a_msfiyatfarki, a_intpfisk, a_intvfisk," & _
                                     " a_maagort, a_maagorttar, a_dipfiyat, a_dipdov, a_grup7, a_ykfiydeg," & _
                                     " a_uretim, a_intyay, a_mydsatis, a_webyay, a_int_sfiyat," & _
                                     " a_int_pfiyat, a_baskiyili, a_sayfa_sayisi, a_kagit_kalite , a_uretim_ekmaliyet "
#End Region

    Friend WithEvents C_BARKOD2BRM As System.Windows.Forms.ComboBox
    Friend WithEvents C_BARKOD1BRM As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox28 As System.Windows.Forms.ComboBox
    Friend WithEvents PNL_YazarYayin As System.Windows.Forms.Panel
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Tmetin13 As eyaz.Tmetin
    Friend WithEvents Tmetin14 As eyaz.Tmetin
    Friend WithEvents Tmetin15 As eyaz.Tmetin
    Friend WithEvents Tmetin16 As eyaz.Tmetin
    Friend WithEvents Tmetin17 As eyaz.Tmetin
    Friend WithEvents Tmetin18 As eyaz.Tmetin
    Friend WithEvents Tmetin19 As eyaz.Tmetin
    Friend WithEvents Tmetin20 As eyaz.Tmetin
    Friend WithEvents Tmetin21 As eyaz.Tmetin
    Friend WithEvents Tmetin22 As eyaz.Tmetin
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton15 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton16 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents TextBox78 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox80 As System.Windows.Forms.TextBox
    Friend WithEvents TNsayi9 As eyaz.TNsayi
    Friend WithEvents TNsayi8 As eyaz.TNsayi
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents XGrid5 As eyaz.XGrid
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents SimpleButton18 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TNsayi1 As eyaz.TNsayi
    Friend WithEvents XGrid4 As eyaz.XGrid
    Friend WithEvents LBL_CMik2Birim As System.Windows.Forms.Label
    Friend WithEvents LBL_GMik2Birim As System.Windows.Forms.Label
    Friend WithEvents LBL_KMik2Birim As System.Windows.Forms.Label
    Friend WithEvents LBL_CMik1Birim As System.Windows.Forms.Label
    Friend WithEvents LBL_GMik1Birim As System.Windows.Forms.Label
    Friend WithEvents LBL_KMik1Birim As System.Windows.Forms.Label
    Friend WithEvents LBL_2Brm As System.Windows.Forms.Label
    Friend WithEvents LBL_1Brm As System.Windows.Forms.Label
    Friend WithEvents LBL_AnaBrm As System.Windows.Forms.Label
    Friend WithEvents SimpleButton19 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Lbl_YurOrtTar As System.Windows.Forms.Label
    Friend WithEvents Lbl_YurOrtalama As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Txt_DipFiyat As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents CB_DipDov As System.Windows.Forms.ComboBox
    Friend WithEvents RB_BarkodEk As System.Windows.Forms.RadioButton
    Friend WithEvents CB_EkBarkod As System.Windows.Forms.ComboBox
    Friend WithEvents RB_Barkod2 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Barkod1 As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Barkod As System.Windows.Forms.RadioButton
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents XGrid6 As eyaz.XGrid
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents SimpleButton21 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton23 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton22 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents Tb_SipTar1 As eyaz.TbTarih
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Txt_SipCari As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton24 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Lbl_SipCari As System.Windows.Forms.Label
    Friend WithEvents CB_SipTur As System.Windows.Forms.ComboBox
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents CB_SipDurum As System.Windows.Forms.ComboBox
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton25 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XGrid7 As eyaz.XGrid
    Friend WithEvents Tb_SipTar2 As eyaz.TbTarih
    Friend WithEvents TextBox85 As System.Windows.Forms.TextBox
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents TextBox84 As System.Windows.Forms.TextBox
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents TextBox86 As System.Windows.Forms.TextBox
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents TextBox87 As System.Windows.Forms.TextBox
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents TextBox88 As System.Windows.Forms.TextBox
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents TextBox89 As System.Windows.Forms.TextBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton26 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PNL_Grup7 As System.Windows.Forms.Panel
    Friend WithEvents Btn_Grup7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Txt_Grup7 As System.Windows.Forms.TextBox
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents ComboBox29 As System.Windows.Forms.ComboBox
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton27 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton28 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox90 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox91 As System.Windows.Forms.TextBox
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents CB_Uretim As System.Windows.Forms.ComboBox
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton29 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton30 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox92 As System.Windows.Forms.TextBox
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents TabPage20 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents XGrid8 As eyaz.XGrid
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Button41 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents D_ACIKLAMA As System.Windows.Forms.TextBox
    Friend WithEvents D_ORJINAL As System.Windows.Forms.TextBox
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton32 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton31 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton33 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton34 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton35 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton36 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox93 As System.Windows.Forms.TextBox
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents C_Bar_Depo As System.Windows.Forms.ComboBox
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_WebAktif As System.Windows.Forms.CheckBox
    Friend WithEvents SimpleButton38 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents hf_8 As eyaz.TNsayi
    Friend WithEvents hf_7 As eyaz.TNsayi
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents SimpleButton37 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton39 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox95 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox94 As System.Windows.Forms.TextBox
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents L_ETIC_MODEL As System.Windows.Forms.Label
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents L_ETIC_MARKA As System.Windows.Forms.Label
    Friend WithEvents Tsayi11 As eyaz.Tsayi
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents pnlEticaretFiyat As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents B_HAREKET As DevExpress.XtraEditors.SimpleButton
    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.B_BUL = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.L_ANA_BIRIM = New System.Windows.Forms.Label()
        Me.L_Adi = New System.Windows.Forms.Label()
        Me.L_Kod = New System.Windows.Forms.Label()
        Me.KKON = New System.Windows.Forms.Label()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_ARA = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.B_YENI = New DevExpress.XtraEditors.SimpleButton()
        Me.L_STOK_TURU = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.L_OZEL_KOD = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.L_BIR_BIRIM = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.L_IKI_BIRIM = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.L_ETIC_ADI = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.L_ETIC_KOD = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.L_DIG_MAX_STOK = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.L_DIG_MIN_STOK = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.L_DIG_ABC_KOD = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.B_DIG_UYGULA = New DevExpress.XtraEditors.SimpleButton()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.L_Top_Cik = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.L_Top_Gir = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.L_Top_Kalan = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.L_DIG_CIKIS = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.L_DIG_GIRIS = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.L_DIG_KALAN = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.L_Alternatif_Adi = New System.Windows.Forms.Label()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.L_BARKOD = New System.Windows.Forms.Label()
        Me.B_RAPOR = New DevExpress.XtraEditors.SimpleButton()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.L_GRUP1 = New System.Windows.Forms.Label()
        Me.L_GRUP2 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.B_FIYAT_BILGI = New DevExpress.XtraEditors.SimpleButton()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.L_BAR_TAS_DOSYA = New System.Windows.Forms.Label()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.L_BAR_BAS_ADET = New System.Windows.Forms.Label()
        Me.B_BARKOD_BAS = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.L_AL_FIYAT = New System.Windows.Forms.Label()
        Me.L_SAT_FIYAT = New System.Windows.Forms.Label()
        Me.L_SAT_POL = New System.Windows.Forms.Label()
        Me.L_AL_POL = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.L_FIY_CARP = New System.Windows.Forms.Label()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.L_ETIC_ESER = New System.Windows.Forms.Label()
        Me.L_ETIC_SATICI = New System.Windows.Forms.Label()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button13 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.L_MUH_ALIM = New System.Windows.Forms.Label()
        Me.L_MUH_SATIS = New System.Windows.Forms.Label()
        Me.L_MUH_SARF = New System.Windows.Forms.Label()
        Me.L_MUH_FIRE = New System.Windows.Forms.Label()
        Me.L_MUH_URGIR = New System.Windows.Forms.Label()
        Me.L_MUH_ALIADE = New System.Windows.Forms.Label()
        Me.L_MUH_SATIADE = New System.Windows.Forms.Label()
        Me.L_MUH_DIGERGIR = New System.Windows.Forms.Label()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.Button14 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button15 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button16 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button17 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button19 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button20 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button21 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button22 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button26 = New DevExpress.XtraEditors.SimpleButton()
        Me.L_H_TARIH_ARALIK = New System.Windows.Forms.Label()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.L_H_CARI_KOD = New System.Windows.Forms.Label()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.Button30 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.L_EK_BARKOD = New System.Windows.Forms.Label()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.Button31 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button32 = New DevExpress.XtraEditors.SimpleButton()
        Me.L_ETIC_KRESIM = New System.Windows.Forms.Label()
        Me.L_ETIC_BRESIM = New System.Windows.Forms.Label()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.TextBox66 = New System.Windows.Forms.TextBox()
        Me.Button33 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button34 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button35 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button36 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_MUH_HESAP = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.L_OZ_FI_1 = New System.Windows.Forms.Label()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.L_OZ_FI_2 = New System.Windows.Forms.Label()
        Me.L_OZ_FI_3 = New System.Windows.Forms.Label()
        Me.L_OZ_FI_4 = New System.Windows.Forms.Label()
        Me.L_OZ_FI_5 = New System.Windows.Forms.Label()
        Me.L_OZ_FI_6 = New System.Windows.Forms.Label()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.TextBox72 = New System.Windows.Forms.TextBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.B_LISTE = New DevExpress.XtraEditors.SimpleButton()
        Me.L_DIG_SEC_DEPO = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.B_KOPYALA = New DevExpress.XtraEditors.SimpleButton()
        Me.B_YAPISTIR = New DevExpress.XtraEditors.SimpleButton()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.L_H_DEPO_SEC = New System.Windows.Forms.Label()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.L_DIG_SAY_SONUC = New System.Windows.Forms.Label()
        Me.TextBox74 = New System.Windows.Forms.TextBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.B_ISLEM_GERCEK = New DevExpress.XtraEditors.SimpleButton()
        Me.C_BARKOD = New System.Windows.Forms.ComboBox()
        Me.B_DETAY_GOR = New DevExpress.XtraEditors.SimpleButton()
        Me.L_RAF_YERI = New System.Windows.Forms.Label()
        Me.TextBox79 = New System.Windows.Forms.TextBox()
        Me.L_GRUP5 = New System.Windows.Forms.Label()
        Me.L_GRUP6 = New System.Windows.Forms.Label()
        Me.TextBox81 = New System.Windows.Forms.TextBox()
        Me.TextBox82 = New System.Windows.Forms.TextBox()
        Me.L_BAR_KOP_SAY = New System.Windows.Forms.Label()
        Me.TextBox83 = New System.Windows.Forms.TextBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.ComboBox16_1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox17_1 = New System.Windows.Forms.ComboBox()
        Me.L_ETIC_PESFIYAT = New System.Windows.Forms.Label()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.L_ETIC_VADEFIYAT = New System.Windows.Forms.Label()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.TextBox76 = New System.Windows.Forms.TextBox()
        Me.L_EXT_POS_KISIM = New System.Windows.Forms.Label()
        Me.TextBox75 = New System.Windows.Forms.TextBox()
        Me.L_EXT_TERAZI = New System.Windows.Forms.Label()
        Me.Button25 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.L_EXT_OTV_KOD = New System.Windows.Forms.Label()
        Me.L_GRUP3 = New System.Windows.Forms.Label()
        Me.L_GRUP4 = New System.Windows.Forms.Label()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.ComboBox20_1 = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Button24 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button23 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.B_EXT_YEDEKLE = New DevExpress.XtraEditors.SimpleButton()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGV5 = New eyaz.XGrid()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.L_YAORT = New System.Windows.Forms.Label()
        Me.L_FIFO = New System.Windows.Forms.Label()
        Me.L_LIFO = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Tmetin2 = New eyaz.Tmetin()
        Me.Tmetin1 = New eyaz.Tmetin()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox25 = New System.Windows.Forms.ComboBox()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button18 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Tsayi8 = New eyaz.Tsayi()
        Me.Tsayi7 = New eyaz.Tsayi()
        Me.Tsayi6 = New eyaz.Tsayi()
        Me.Tsayi5 = New eyaz.Tsayi()
        Me.Tsayi4 = New eyaz.Tsayi()
        Me.Tsayi3 = New eyaz.Tsayi()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Button65 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button64 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button27 = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Button28 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button29 = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckBox_Int_Aktif = New System.Windows.Forms.CheckBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.EKKON = New System.Windows.Forms.Label()
        Me.ERESIM = New System.Windows.Forms.Label()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Button37 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.Button38 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button39 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox26 = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.ComboBox27 = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Tsayi2 = New eyaz.Tsayi()
        Me.Tsayi1 = New eyaz.Tsayi()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.DG3 = New eyaz.XGrid()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.DGV2 = New eyaz.XGrid()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_BOYGRUP = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox77 = New System.Windows.Forms.TextBox()
        Me.Tsayi10 = New eyaz.Tsayi()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Tsayi9 = New eyaz.Tsayi()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid1 = New eyaz.XGrid()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.SimpleButton12 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton11 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.XGrid2 = New eyaz.XGrid()
        Me.SimpleButton13 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.XGrid3 = New eyaz.XGrid()
        Me.SimpleButton14 = New DevExpress.XtraEditors.SimpleButton()
        Me.Tmetin12 = New eyaz.Tmetin()
        Me.Tmetin11 = New eyaz.Tmetin()
        Me.Tmetin10 = New eyaz.Tmetin()
        Me.Tmetin9 = New eyaz.Tmetin()
        Me.Tmetin8 = New eyaz.Tmetin()
        Me.Tmetin7 = New eyaz.Tmetin()
        Me.Tmetin6 = New eyaz.Tmetin()
        Me.Tmetin5 = New eyaz.Tmetin()
        Me.Tmetin4 = New eyaz.Tmetin()
        Me.Tmetin3 = New eyaz.Tmetin()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.TNsayi2 = New eyaz.TNsayi()
        Me.TNsayi7 = New eyaz.TNsayi()
        Me.TNsayi6 = New eyaz.TNsayi()
        Me.TNsayi5 = New eyaz.TNsayi()
        Me.TNsayi4 = New eyaz.TNsayi()
        Me.TNsayi3 = New eyaz.TNsayi()
        Me.hf_6 = New System.Windows.Forms.Label()
        Me.hf_5 = New System.Windows.Forms.Label()
        Me.hf_4 = New System.Windows.Forms.Label()
        Me.hf_3 = New System.Windows.Forms.Label()
        Me.hf_2 = New System.Windows.Forms.Label()
        Me.hf_1 = New System.Windows.Forms.Label()
        Me.C_BARKOD2BRM = New System.Windows.Forms.ComboBox()
        Me.C_BARKOD1BRM = New System.Windows.Forms.ComboBox()
        Me.ComboBox28 = New System.Windows.Forms.ComboBox()
        Me.PNL_YazarYayin = New System.Windows.Forms.Panel()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Tmetin13 = New eyaz.Tmetin()
        Me.Tmetin14 = New eyaz.Tmetin()
        Me.Tmetin15 = New eyaz.Tmetin()
        Me.Tmetin16 = New eyaz.Tmetin()
        Me.Tmetin17 = New eyaz.Tmetin()
        Me.Tmetin18 = New eyaz.Tmetin()
        Me.Tmetin19 = New eyaz.Tmetin()
        Me.Tmetin20 = New eyaz.Tmetin()
        Me.Tmetin21 = New eyaz.Tmetin()
        Me.Tmetin22 = New eyaz.Tmetin()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.SimpleButton15 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton16 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.TextBox78 = New System.Windows.Forms.TextBox()
        Me.TextBox80 = New System.Windows.Forms.TextBox()
        Me.TNsayi9 = New eyaz.TNsayi()
        Me.TNsayi8 = New eyaz.TNsayi()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.XGrid5 = New eyaz.XGrid()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.SimpleButton18 = New DevExpress.XtraEditors.SimpleButton()
        Me.TNsayi1 = New eyaz.TNsayi()
        Me.XGrid4 = New eyaz.XGrid()
        Me.LBL_CMik2Birim = New System.Windows.Forms.Label()
        Me.LBL_GMik2Birim = New System.Windows.Forms.Label()
        Me.LBL_KMik2Birim = New System.Windows.Forms.Label()
        Me.LBL_CMik1Birim = New System.Windows.Forms.Label()
        Me.LBL_GMik1Birim = New System.Windows.Forms.Label()
        Me.LBL_KMik1Birim = New System.Windows.Forms.Label()
        Me.LBL_2Brm = New System.Windows.Forms.Label()
        Me.LBL_1Brm = New System.Windows.Forms.Label()
        Me.LBL_AnaBrm = New System.Windows.Forms.Label()
        Me.SimpleButton19 = New DevExpress.XtraEditors.SimpleButton()
        Me.Lbl_YurOrtTar = New System.Windows.Forms.Label()
        Me.Lbl_YurOrtalama = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Txt_DipFiyat = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CB_DipDov = New System.Windows.Forms.ComboBox()
        Me.RB_BarkodEk = New System.Windows.Forms.RadioButton()
        Me.CB_EkBarkod = New System.Windows.Forms.ComboBox()
        Me.RB_Barkod2 = New System.Windows.Forms.RadioButton()
        Me.RB_Barkod1 = New System.Windows.Forms.RadioButton()
        Me.RB_Barkod = New System.Windows.Forms.RadioButton()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.XGrid6 = New eyaz.XGrid()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.SimpleButton21 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton23 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton22 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.Tb_SipTar1 = New eyaz.TbTarih()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Txt_SipCari = New System.Windows.Forms.TextBox()
        Me.SimpleButton24 = New DevExpress.XtraEditors.SimpleButton()
        Me.Lbl_SipCari = New System.Windows.Forms.Label()
        Me.CB_SipTur = New System.Windows.Forms.ComboBox()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.CB_SipDurum = New System.Windows.Forms.ComboBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.SimpleButton25 = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid7 = New eyaz.XGrid()
        Me.Tb_SipTar2 = New eyaz.TbTarih()
        Me.TextBox85 = New System.Windows.Forms.TextBox()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.TextBox84 = New System.Windows.Forms.TextBox()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.TextBox86 = New System.Windows.Forms.TextBox()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.TextBox87 = New System.Windows.Forms.TextBox()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.TextBox88 = New System.Windows.Forms.TextBox()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.TextBox89 = New System.Windows.Forms.TextBox()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.SimpleButton26 = New DevExpress.XtraEditors.SimpleButton()
        Me.PNL_Grup7 = New System.Windows.Forms.Panel()
        Me.Btn_Grup7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Txt_Grup7 = New System.Windows.Forms.TextBox()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.ComboBox29 = New System.Windows.Forms.ComboBox()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.SimpleButton27 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton28 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox90 = New System.Windows.Forms.TextBox()
        Me.TextBox91 = New System.Windows.Forms.TextBox()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.CB_Uretim = New System.Windows.Forms.ComboBox()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.SimpleButton29 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton30 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox92 = New System.Windows.Forms.TextBox()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.TabPage20 = New DevExpress.XtraTab.XtraTabPage()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.XGrid8 = New eyaz.XGrid()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Button41 = New DevExpress.XtraEditors.SimpleButton()
        Me.D_ACIKLAMA = New System.Windows.Forms.TextBox()
        Me.D_ORJINAL = New System.Windows.Forms.TextBox()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.SimpleButton32 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton31 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton33 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton34 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton35 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.SimpleButton36 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox93 = New System.Windows.Forms.TextBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.C_Bar_Depo = New System.Windows.Forms.ComboBox()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.CheckBox_WebAktif = New System.Windows.Forms.CheckBox()
        Me.SimpleButton38 = New DevExpress.XtraEditors.SimpleButton()
        Me.hf_8 = New eyaz.TNsayi()
        Me.hf_7 = New eyaz.TNsayi()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.SimpleButton37 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.SimpleButton39 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox95 = New System.Windows.Forms.TextBox()
        Me.TextBox94 = New System.Windows.Forms.TextBox()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.L_ETIC_MODEL = New System.Windows.Forms.Label()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.L_ETIC_MARKA = New System.Windows.Forms.Label()
        Me.Tsayi11 = New eyaz.Tsayi()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.pnlEticaretFiyat = New System.Windows.Forms.Panel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.B_HAREKET = New DevExpress.XtraEditors.SimpleButton()
        Me.TabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.TabPage7 = New DevExpress.XtraTab.XtraTabPage()
        Me.TabPage0 = New DevExpress.XtraTab.XtraTabPage()
        Me.TabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.TabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.TabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.TabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.TabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.TabPage6 = New DevExpress.XtraTab.XtraTabPage()
        Me.TabPage8 = New DevExpress.XtraTab.XtraTabPage()
        Me.TabPage9 = New DevExpress.XtraTab.XtraTabPage()
        Me.TabPage13 = New DevExpress.XtraTab.XtraTabPage()
        Me.TabPage14 = New DevExpress.XtraTab.XtraTabPage()
        Me.TabPage12 = New DevExpress.XtraTab.XtraTabPage()
        Me.TabPage17 = New DevExpress.XtraTab.XtraTabPage()
        Me.TabPage18 = New DevExpress.XtraTab.XtraTabPage()
        Me.TabPage19 = New DevExpress.XtraTab.XtraTabPage()
        Me.SimpleButton17 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton20 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.PNL_YazarYayin.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.PNL_Grup7.SuspendLayout()
        Me.TabPage20.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.pnlEticaretFiyat.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage0.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        Me.TabPage19.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(80, 42)
        Me.TextBox1.Size = New System.Drawing.Size(160, 21)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.TabIndex = 8
        '
        'B_BUL
        '
        Me.B_BUL.Location = New System.Drawing.Point(244, 41)
        Me.B_BUL.Size = New System.Drawing.Size(30, 23)
        Me.B_BUL.Name = "B_BUL"
        Me.B_BUL.TabIndex = 7
        Me.B_BUL.Text = "&Bul"
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(111, 42)
        Me.TextBox53.Size = New System.Drawing.Size(155, 21)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.TabIndex = 2
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(6, 6)
        Me.Button9.Size = New System.Drawing.Size(100, 30)
        Me.Button9.Name = "Button9"
        Me.Button9.TabIndex = 0
        Me.Button9.Text = "..."
        '
        'TextBox58
        '
        Me.TextBox58.Location = New System.Drawing.Point(381, 42)
        Me.TextBox58.Size = New System.Drawing.Size(155, 21)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.TabIndex = 3
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(344, 69)
        Me.TextBox3.Size = New System.Drawing.Size(120, 21)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.TabIndex = 14
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(344, 42)
        Me.TextBox2.Size = New System.Drawing.Size(300, 21)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.TabIndex = 9
        '
        'L_ANA_BIRIM
        '
        Me.L_ANA_BIRIM.Location = New System.Drawing.Point(290, 73)
        Me.L_ANA_BIRIM.Size = New System.Drawing.Size(50, 13)
        Me.L_ANA_BIRIM.AutoSize = True
        Me.L_ANA_BIRIM.Name = "L_ANA_BIRIM"
        Me.L_ANA_BIRIM.TabIndex = 16
        Me.L_ANA_BIRIM.Text = "Ana Birim"
        '
        'L_Adi
        '
        Me.L_Adi.Location = New System.Drawing.Point(290, 46)
        Me.L_Adi.Size = New System.Drawing.Size(50, 13)
        Me.L_Adi.AutoSize = True
        Me.L_Adi.Name = "L_Adi"
        Me.L_Adi.TabIndex = 11
        Me.L_Adi.Text = "Adı"
        '
        'L_Kod
        '
        Me.L_Kod.Location = New System.Drawing.Point(6, 46)
        Me.L_Kod.Size = New System.Drawing.Size(70, 13)
        Me.L_Kod.AutoSize = True
        Me.L_Kod.Name = "L_Kod"
        Me.L_Kod.TabIndex = 10
        Me.L_Kod.Text = "Kodu"
        '
        'KKON
        '
        Me.KKON.Location = New System.Drawing.Point(660, 46)
        Me.KKON.Size = New System.Drawing.Size(150, 13)
        Me.KKON.AutoSize = True
        Me.KKON.Name = "KKON"
        Me.KKON.TabIndex = 12
        Me.KKON.Text = ""
        Me.KKON.ForeColor = System.Drawing.Color.Red
        '
        'K_ID
        '
        Me.K_ID.Location = New System.Drawing.Point(660, 73)
        Me.K_ID.Size = New System.Drawing.Size(100, 13)
        Me.K_ID.AutoSize = True
        Me.K_ID.Name = "K_ID"
        Me.K_ID.TabIndex = 17
        Me.K_ID.Text = ""
        Me.K_ID.Visible = False
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Location = New System.Drawing.Point(90, 6)
        Me.B_KAYIT.Size = New System.Drawing.Size(80, 30)
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.TabIndex = 1
        Me.B_KAYIT.Text = "Kaydet"
        '
        'B_SIL
        '
        Me.B_SIL.Location = New System.Drawing.Point(174, 6)
        Me.B_SIL.Size = New System.Drawing.Size(80, 30)
        Me.B_SIL.Name = "B_SIL"
        Me.B_SIL.TabIndex = 2
        Me.B_SIL.Text = "Sil"
        '
        'B_ARA
        '
        Me.B_ARA.Location = New System.Drawing.Point(258, 6)
        Me.B_ARA.Size = New System.Drawing.Size(80, 30)
        Me.B_ARA.Name = "B_ARA"
        Me.B_ARA.TabIndex = 3
        Me.B_ARA.Text = "Stok Listesi"
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Location = New System.Drawing.Point(914, 6)
        Me.B_CIK.Size = New System.Drawing.Size(80, 30)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.TabIndex = 6
        Me.B_CIK.Text = "Çıkış"
        '
        'B_YENI
        '
        Me.B_YENI.Location = New System.Drawing.Point(6, 6)
        Me.B_YENI.Size = New System.Drawing.Size(80, 30)
        Me.B_YENI.Name = "B_YENI"
        Me.B_YENI.TabIndex = 0
        Me.B_YENI.Text = "Yeni"
        '
        'L_STOK_TURU
        '
        Me.L_STOK_TURU.Location = New System.Drawing.Point(6, 73)
        Me.L_STOK_TURU.Size = New System.Drawing.Size(70, 13)
        Me.L_STOK_TURU.AutoSize = True
        Me.L_STOK_TURU.Name = "L_STOK_TURU"
        Me.L_STOK_TURU.TabIndex = 15
        Me.L_STOK_TURU.Text = "Stok Türü"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(80, 69)
        Me.ComboBox1.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.TabIndex = 13
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(112, 6)
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "..."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.L_OZEL_KOD)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 71)
        Me.GroupBox1.Size = New System.Drawing.Size(282, 55)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.Text = ""
        '
        'L_OZEL_KOD
        '
        Me.L_OZEL_KOD.Location = New System.Drawing.Point(6, 24)
        Me.L_OZEL_KOD.Size = New System.Drawing.Size(102, 13)
        Me.L_OZEL_KOD.AutoSize = True
        Me.L_OZEL_KOD.Name = "L_OZEL_KOD"
        Me.L_OZEL_KOD.TabIndex = 1
        Me.L_OZEL_KOD.Text = "Özel Kodu"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(111, 20)
        Me.TextBox5.Size = New System.Drawing.Size(155, 21)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.L_BIR_BIRIM)
        Me.GroupBox2.Controls.Add(Me.TextBox6)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.L_IKI_BIRIM)
        Me.GroupBox2.Controls.Add(Me.TextBox7)
        Me.GroupBox2.Controls.Add(Me.TextBox8)
        Me.GroupBox2.Controls.Add(Me.TextBox9)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.TextBox10)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.TextBox11)
        Me.GroupBox2.Location = New System.Drawing.Point(294, 71)
        Me.GroupBox2.Size = New System.Drawing.Size(552, 141)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.Text = ""
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(6, 20)
        Me.Button3.Size = New System.Drawing.Size(100, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "..."
        '
        'L_BIR_BIRIM
        '
        Me.L_BIR_BIRIM.Location = New System.Drawing.Point(6, 60)
        Me.L_BIR_BIRIM.Size = New System.Drawing.Size(102, 13)
        Me.L_BIR_BIRIM.AutoSize = True
        Me.L_BIR_BIRIM.Name = "L_BIR_BIRIM"
        Me.L_BIR_BIRIM.TabIndex = 4
        Me.L_BIR_BIRIM.Text = "1. Birim"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(111, 56)
        Me.TextBox6.Size = New System.Drawing.Size(155, 21)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.TabIndex = 2
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(112, 20)
        Me.Button4.Size = New System.Drawing.Size(100, 30)
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "..."
        '
        'L_IKI_BIRIM
        '
        Me.L_IKI_BIRIM.Location = New System.Drawing.Point(276, 60)
        Me.L_IKI_BIRIM.Size = New System.Drawing.Size(102, 13)
        Me.L_IKI_BIRIM.AutoSize = True
        Me.L_IKI_BIRIM.Name = "L_IKI_BIRIM"
        Me.L_IKI_BIRIM.TabIndex = 5
        Me.L_IKI_BIRIM.Text = "2. Birim"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(381, 56)
        Me.TextBox7.Size = New System.Drawing.Size(155, 21)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.TabIndex = 3
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(111, 81)
        Me.TextBox8.Size = New System.Drawing.Size(155, 21)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.TabIndex = 6
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(381, 81)
        Me.TextBox9.Size = New System.Drawing.Size(155, 21)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 110)
        Me.Label13.Size = New System.Drawing.Size(102, 13)
        Me.Label13.AutoSize = True
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 10
        Me.Label13.Text = ""
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(111, 106)
        Me.TextBox10.Size = New System.Drawing.Size(155, 21)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.TabIndex = 8
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(276, 110)
        Me.Label14.Size = New System.Drawing.Size(102, 13)
        Me.Label14.AutoSize = True
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 11
        Me.Label14.Text = ""
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(381, 106)
        Me.TextBox11.Size = New System.Drawing.Size(155, 21)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.TabIndex = 9
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.L_ETIC_ADI)
        Me.GroupBox4.Controls.Add(Me.TextBox12)
        Me.GroupBox4.Controls.Add(Me.L_ETIC_KOD)
        Me.GroupBox4.Controls.Add(Me.TextBox4)
        Me.GroupBox4.Controls.Add(Me.TextBox13)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 60)
        Me.GroupBox4.Size = New System.Drawing.Size(282, 105)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.Text = ""
        '
        'L_ETIC_ADI
        '
        Me.L_ETIC_ADI.Location = New System.Drawing.Point(6, 24)
        Me.L_ETIC_ADI.Size = New System.Drawing.Size(102, 13)
        Me.L_ETIC_ADI.AutoSize = True
        Me.L_ETIC_ADI.Name = "L_ETIC_ADI"
        Me.L_ETIC_ADI.TabIndex = 1
        Me.L_ETIC_ADI.Text = "E-Ticaret Adı"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(111, 20)
        Me.TextBox12.Size = New System.Drawing.Size(155, 21)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.TabIndex = 0
        '
        'L_ETIC_KOD
        '
        Me.L_ETIC_KOD.Location = New System.Drawing.Point(6, 49)
        Me.L_ETIC_KOD.Size = New System.Drawing.Size(102, 13)
        Me.L_ETIC_KOD.AutoSize = True
        Me.L_ETIC_KOD.Name = "L_ETIC_KOD"
        Me.L_ETIC_KOD.TabIndex = 3
        Me.L_ETIC_KOD.Text = "E-Ticaret Kodu"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(111, 45)
        Me.TextBox4.Size = New System.Drawing.Size(155, 21)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.TabIndex = 2
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(111, 70)
        Me.TextBox13.Size = New System.Drawing.Size(155, 21)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.TabIndex = 4
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.L_DIG_MAX_STOK)
        Me.GroupBox5.Controls.Add(Me.TextBox14)
        Me.GroupBox5.Controls.Add(Me.L_DIG_MIN_STOK)
        Me.GroupBox5.Controls.Add(Me.TextBox15)
        Me.GroupBox5.Controls.Add(Me.L_DIG_ABC_KOD)
        Me.GroupBox5.Controls.Add(Me.ComboBox2)
        Me.GroupBox5.Controls.Add(Me.B_DIG_UYGULA)
        Me.GroupBox5.Controls.Add(Me.Label51)
        Me.GroupBox5.Controls.Add(Me.L_Top_Cik)
        Me.GroupBox5.Controls.Add(Me.Label48)
        Me.GroupBox5.Controls.Add(Me.L_Top_Gir)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.L_Top_Kalan)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.L_DIG_CIKIS)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.L_DIG_GIRIS)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 218)
        Me.GroupBox5.Size = New System.Drawing.Size(822, 191)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.Text = ""
        '
        'L_DIG_MAX_STOK
        '
        Me.L_DIG_MAX_STOK.Location = New System.Drawing.Point(6, 60)
        Me.L_DIG_MAX_STOK.Size = New System.Drawing.Size(102, 13)
        Me.L_DIG_MAX_STOK.AutoSize = True
        Me.L_DIG_MAX_STOK.Name = "L_DIG_MAX_STOK"
        Me.L_DIG_MAX_STOK.TabIndex = 4
        Me.L_DIG_MAX_STOK.Text = "Diğer Azami Stok"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(111, 56)
        Me.TextBox14.Size = New System.Drawing.Size(155, 21)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.TabIndex = 1
        '
        'L_DIG_MIN_STOK
        '
        Me.L_DIG_MIN_STOK.Location = New System.Drawing.Point(276, 60)
        Me.L_DIG_MIN_STOK.Size = New System.Drawing.Size(102, 13)
        Me.L_DIG_MIN_STOK.AutoSize = True
        Me.L_DIG_MIN_STOK.Name = "L_DIG_MIN_STOK"
        Me.L_DIG_MIN_STOK.TabIndex = 5
        Me.L_DIG_MIN_STOK.Text = "Diğer Asgari Stok"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(381, 56)
        Me.TextBox15.Size = New System.Drawing.Size(155, 21)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.TabIndex = 2
        '
        'L_DIG_ABC_KOD
        '
        Me.L_DIG_ABC_KOD.Location = New System.Drawing.Point(546, 60)
        Me.L_DIG_ABC_KOD.Size = New System.Drawing.Size(102, 13)
        Me.L_DIG_ABC_KOD.AutoSize = True
        Me.L_DIG_ABC_KOD.Name = "L_DIG_ABC_KOD"
        Me.L_DIG_ABC_KOD.TabIndex = 6
        Me.L_DIG_ABC_KOD.Text = "Diğer Abc Kodu"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(651, 56)
        Me.ComboBox2.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.TabIndex = 3
        '
        'B_DIG_UYGULA
        '
        Me.B_DIG_UYGULA.Location = New System.Drawing.Point(6, 20)
        Me.B_DIG_UYGULA.Size = New System.Drawing.Size(100, 30)
        Me.B_DIG_UYGULA.Name = "B_DIG_UYGULA"
        Me.B_DIG_UYGULA.TabIndex = 0
        Me.B_DIG_UYGULA.Text = "Diğer Uygula"
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(6, 85)
        Me.Label51.Size = New System.Drawing.Size(260, 13)
        Me.Label51.AutoSize = True
        Me.Label51.Name = "Label51"
        Me.Label51.TabIndex = 7
        Me.Label51.Text = ""
        '
        'L_Top_Cik
        '
        Me.L_Top_Cik.Location = New System.Drawing.Point(276, 85)
        Me.L_Top_Cik.Size = New System.Drawing.Size(260, 13)
        Me.L_Top_Cik.AutoSize = True
        Me.L_Top_Cik.Name = "L_Top_Cik"
        Me.L_Top_Cik.TabIndex = 8
        Me.L_Top_Cik.Text = "Toplam Çıkan"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(546, 85)
        Me.Label48.Size = New System.Drawing.Size(260, 13)
        Me.Label48.AutoSize = True
        Me.Label48.Name = "Label48"
        Me.Label48.TabIndex = 9
        Me.Label48.Text = ""
        '
        'L_Top_Gir
        '
        Me.L_Top_Gir.Location = New System.Drawing.Point(6, 110)
        Me.L_Top_Gir.Size = New System.Drawing.Size(260, 13)
        Me.L_Top_Gir.AutoSize = True
        Me.L_Top_Gir.Name = "L_Top_Gir"
        Me.L_Top_Gir.TabIndex = 10
        Me.L_Top_Gir.Text = "Toplam Giren"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(276, 110)
        Me.Label20.Size = New System.Drawing.Size(260, 13)
        Me.Label20.AutoSize = True
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 11
        Me.Label20.Text = ""
        '
        'L_Top_Kalan
        '
        Me.L_Top_Kalan.Location = New System.Drawing.Point(546, 110)
        Me.L_Top_Kalan.Size = New System.Drawing.Size(260, 13)
        Me.L_Top_Kalan.AutoSize = True
        Me.L_Top_Kalan.Name = "L_Top_Kalan"
        Me.L_Top_Kalan.TabIndex = 12
        Me.L_Top_Kalan.Text = "Toplam Kalan"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(6, 135)
        Me.Label10.Size = New System.Drawing.Size(260, 13)
        Me.Label10.AutoSize = True
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 13
        Me.Label10.Text = ""
        '
        'L_DIG_CIKIS
        '
        Me.L_DIG_CIKIS.Location = New System.Drawing.Point(276, 135)
        Me.L_DIG_CIKIS.Size = New System.Drawing.Size(260, 13)
        Me.L_DIG_CIKIS.AutoSize = True
        Me.L_DIG_CIKIS.Name = "L_DIG_CIKIS"
        Me.L_DIG_CIKIS.TabIndex = 14
        Me.L_DIG_CIKIS.Text = "Diğer Çıkış"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(546, 135)
        Me.Label22.Size = New System.Drawing.Size(260, 13)
        Me.Label22.AutoSize = True
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 15
        Me.Label22.Text = ""
        '
        'L_DIG_GIRIS
        '
        Me.L_DIG_GIRIS.Location = New System.Drawing.Point(6, 160)
        Me.L_DIG_GIRIS.Size = New System.Drawing.Size(260, 13)
        Me.L_DIG_GIRIS.AutoSize = True
        Me.L_DIG_GIRIS.Name = "L_DIG_GIRIS"
        Me.L_DIG_GIRIS.TabIndex = 16
        Me.L_DIG_GIRIS.Text = "Diğer Giriş"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(276, 160)
        Me.Label24.Size = New System.Drawing.Size(260, 13)
        Me.Label24.AutoSize = True
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 17
        Me.Label24.Text = ""
        '
        'L_DIG_KALAN
        '
        Me.L_DIG_KALAN.Location = New System.Drawing.Point(546, 46)
        Me.L_DIG_KALAN.Size = New System.Drawing.Size(260, 13)
        Me.L_DIG_KALAN.AutoSize = True
        Me.L_DIG_KALAN.Name = "L_DIG_KALAN"
        Me.L_DIG_KALAN.TabIndex = 4
        Me.L_DIG_KALAN.Text = "Diğer Kalan"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TextBox16)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 415)
        Me.GroupBox6.Size = New System.Drawing.Size(282, 55)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.Text = ""
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(111, 20)
        Me.TextBox16.Size = New System.Drawing.Size(155, 21)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.TabIndex = 0
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(294, 415)
        Me.GroupBox7.Size = New System.Drawing.Size(10, 4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.Text = ""
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label28)
        Me.GroupBox10.Controls.Add(Me.Label29)
        Me.GroupBox10.Controls.Add(Me.Label30)
        Me.GroupBox10.Controls.Add(Me.Label31)
        Me.GroupBox10.Controls.Add(Me.Label32)
        Me.GroupBox10.Controls.Add(Me.Label33)
        Me.GroupBox10.Controls.Add(Me.Label34)
        Me.GroupBox10.Controls.Add(Me.TextBox19)
        Me.GroupBox10.Controls.Add(Me.TextBox20)
        Me.GroupBox10.Controls.Add(Me.TextBox21)
        Me.GroupBox10.Controls.Add(Me.TextBox22)
        Me.GroupBox10.Controls.Add(Me.TextBox23)
        Me.GroupBox10.Controls.Add(Me.TextBox24)
        Me.GroupBox10.Controls.Add(Me.TextBox25)
        Me.GroupBox10.Controls.Add(Me.TextBox26)
        Me.GroupBox10.Controls.Add(Me.TextBox27)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 146)
        Me.GroupBox10.Size = New System.Drawing.Size(552, 155)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.TabIndex = 19
        Me.GroupBox10.Text = ""
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(6, 24)
        Me.Label28.Size = New System.Drawing.Size(102, 13)
        Me.Label28.AutoSize = True
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 2
        Me.Label28.Text = ""
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(276, 24)
        Me.Label29.Size = New System.Drawing.Size(102, 13)
        Me.Label29.AutoSize = True
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 3
        Me.Label29.Text = ""
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(6, 49)
        Me.Label30.Size = New System.Drawing.Size(102, 13)
        Me.Label30.AutoSize = True
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 6
        Me.Label30.Text = ""
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(276, 49)
        Me.Label31.Size = New System.Drawing.Size(102, 13)
        Me.Label31.AutoSize = True
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 7
        Me.Label31.Text = ""
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(6, 74)
        Me.Label32.Size = New System.Drawing.Size(102, 13)
        Me.Label32.AutoSize = True
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 10
        Me.Label32.Text = ""
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(276, 74)
        Me.Label33.Size = New System.Drawing.Size(102, 13)
        Me.Label33.AutoSize = True
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 11
        Me.Label33.Text = ""
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(6, 99)
        Me.Label34.Size = New System.Drawing.Size(102, 13)
        Me.Label34.AutoSize = True
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 14
        Me.Label34.Text = ""
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(111, 20)
        Me.TextBox19.Size = New System.Drawing.Size(155, 21)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.TabIndex = 0
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(381, 20)
        Me.TextBox20.Size = New System.Drawing.Size(155, 21)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.TabIndex = 1
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(111, 45)
        Me.TextBox21.Size = New System.Drawing.Size(155, 21)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.TabIndex = 4
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(381, 45)
        Me.TextBox22.Size = New System.Drawing.Size(155, 21)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.TabIndex = 5
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(111, 70)
        Me.TextBox23.Size = New System.Drawing.Size(155, 21)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.TabIndex = 8
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(381, 70)
        Me.TextBox24.Size = New System.Drawing.Size(155, 21)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.TabIndex = 9
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(111, 95)
        Me.TextBox25.Size = New System.Drawing.Size(155, 21)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.TabIndex = 12
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(381, 95)
        Me.TextBox26.Size = New System.Drawing.Size(155, 21)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.TabIndex = 13
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(111, 120)
        Me.TextBox27.Size = New System.Drawing.Size(155, 21)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.TabIndex = 15
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.TextBox28)
        Me.GroupBox11.Controls.Add(Me.TextBox29)
        Me.GroupBox11.Controls.Add(Me.TextBox30)
        Me.GroupBox11.Controls.Add(Me.TextBox31)
        Me.GroupBox11.Controls.Add(Me.TextBox32)
        Me.GroupBox11.Controls.Add(Me.TextBox33)
        Me.GroupBox11.Controls.Add(Me.TextBox34)
        Me.GroupBox11.Controls.Add(Me.TextBox35)
        Me.GroupBox11.Controls.Add(Me.TextBox36)
        Me.GroupBox11.Controls.Add(Me.Label35)
        Me.GroupBox11.Controls.Add(Me.Label36)
        Me.GroupBox11.Controls.Add(Me.Label37)
        Me.GroupBox11.Controls.Add(Me.Label38)
        Me.GroupBox11.Controls.Add(Me.Label39)
        Me.GroupBox11.Controls.Add(Me.Label40)
        Me.GroupBox11.Controls.Add(Me.Label41)
        Me.GroupBox11.Controls.Add(Me.TextBox38)
        Me.GroupBox11.Controls.Add(Me.TextBox39)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 307)
        Me.GroupBox11.Size = New System.Drawing.Size(822, 180)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.TabIndex = 20
        Me.GroupBox11.Text = ""
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(111, 20)
        Me.TextBox28.Size = New System.Drawing.Size(155, 21)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.TabIndex = 0
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(381, 20)
        Me.TextBox29.Size = New System.Drawing.Size(155, 21)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.TabIndex = 1
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(651, 20)
        Me.TextBox30.Size = New System.Drawing.Size(155, 21)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.TabIndex = 2
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(111, 45)
        Me.TextBox31.Size = New System.Drawing.Size(155, 21)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.TabIndex = 3
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(381, 45)
        Me.TextBox32.Size = New System.Drawing.Size(155, 21)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.TabIndex = 4
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(651, 45)
        Me.TextBox33.Size = New System.Drawing.Size(155, 21)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.TabIndex = 5
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(111, 70)
        Me.TextBox34.Size = New System.Drawing.Size(155, 21)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.TabIndex = 6
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(381, 70)
        Me.TextBox35.Size = New System.Drawing.Size(155, 21)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.TabIndex = 7
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(651, 70)
        Me.TextBox36.Size = New System.Drawing.Size(155, 21)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.TabIndex = 8
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(6, 99)
        Me.Label35.Size = New System.Drawing.Size(260, 13)
        Me.Label35.AutoSize = True
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 9
        Me.Label35.Text = ""
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(276, 99)
        Me.Label36.Size = New System.Drawing.Size(260, 13)
        Me.Label36.AutoSize = True
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 10
        Me.Label36.Text = ""
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(546, 99)
        Me.Label37.Size = New System.Drawing.Size(260, 13)
        Me.Label37.AutoSize = True
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 11
        Me.Label37.Text = ""
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(6, 124)
        Me.Label38.Size = New System.Drawing.Size(260, 13)
        Me.Label38.AutoSize = True
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 13
        Me.Label38.Text = ""
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(276, 124)
        Me.Label39.Size = New System.Drawing.Size(260, 13)
        Me.Label39.AutoSize = True
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 14
        Me.Label39.Text = ""
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(546, 124)
        Me.Label40.Size = New System.Drawing.Size(102, 13)
        Me.Label40.AutoSize = True
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 15
        Me.Label40.Text = ""
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(6, 149)
        Me.Label41.Size = New System.Drawing.Size(102, 13)
        Me.Label41.AutoSize = True
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 17
        Me.Label41.Text = ""
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(651, 120)
        Me.TextBox38.Size = New System.Drawing.Size(155, 21)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.TabIndex = 12
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(111, 145)
        Me.TextBox39.Size = New System.Drawing.Size(155, 21)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.TabIndex = 16
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(6, 46)
        Me.Label44.Size = New System.Drawing.Size(260, 13)
        Me.Label44.AutoSize = True
        Me.Label44.Name = "Label44"
        Me.Label44.TabIndex = 6
        Me.Label44.Text = ""
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(276, 46)
        Me.Label45.Size = New System.Drawing.Size(102, 13)
        Me.Label45.AutoSize = True
        Me.Label45.Name = "Label45"
        Me.Label45.TabIndex = 7
        Me.Label45.Text = ""
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(381, 42)
        Me.TextBox40.Size = New System.Drawing.Size(155, 21)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.TabIndex = 4
        '
        'L_Alternatif_Adi
        '
        Me.L_Alternatif_Adi.Location = New System.Drawing.Point(546, 46)
        Me.L_Alternatif_Adi.Size = New System.Drawing.Size(102, 13)
        Me.L_Alternatif_Adi.AutoSize = True
        Me.L_Alternatif_Adi.Name = "L_Alternatif_Adi"
        Me.L_Alternatif_Adi.TabIndex = 8
        Me.L_Alternatif_Adi.Text = "Alternatif Adı"
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(651, 42)
        Me.TextBox41.Size = New System.Drawing.Size(155, 21)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.TabIndex = 5
        '
        'L_BARKOD
        '
        Me.L_BARKOD.Location = New System.Drawing.Point(6, 71)
        Me.L_BARKOD.Size = New System.Drawing.Size(260, 13)
        Me.L_BARKOD.AutoSize = True
        Me.L_BARKOD.Name = "L_BARKOD"
        Me.L_BARKOD.TabIndex = 10
        Me.L_BARKOD.Text = "Barkod"
        '
        'B_RAPOR
        '
        Me.B_RAPOR.Location = New System.Drawing.Point(342, 6)
        Me.B_RAPOR.Size = New System.Drawing.Size(80, 30)
        Me.B_RAPOR.Name = "B_RAPOR"
        Me.B_RAPOR.TabIndex = 4
        Me.B_RAPOR.Text = "Rapor"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(6, 6)
        Me.Button8.Size = New System.Drawing.Size(100, 30)
        Me.Button8.Name = "Button8"
        Me.Button8.TabIndex = 0
        Me.Button8.Text = "..."
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(276, 67)
        Me.CheckBox2.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.TabIndex = 9
        Me.CheckBox2.Text = ""
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(546, 71)
        Me.LinkLabel1.Size = New System.Drawing.Size(260, 13)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabIndex = 11
        Me.LinkLabel1.Text = ""
        '
        'L_GRUP1
        '
        Me.L_GRUP1.Location = New System.Drawing.Point(6, 96)
        Me.L_GRUP1.Size = New System.Drawing.Size(102, 13)
        Me.L_GRUP1.AutoSize = True
        Me.L_GRUP1.Name = "L_GRUP1"
        Me.L_GRUP1.TabIndex = 15
        Me.L_GRUP1.Text = "Grup 1"
        '
        'L_GRUP2
        '
        Me.L_GRUP2.Location = New System.Drawing.Point(276, 96)
        Me.L_GRUP2.Size = New System.Drawing.Size(102, 13)
        Me.L_GRUP2.AutoSize = True
        Me.L_GRUP2.Name = "L_GRUP2"
        Me.L_GRUP2.TabIndex = 16
        Me.L_GRUP2.Text = "Grup 2"
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(111, 92)
        Me.ComboBox3.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.TabIndex = 12
        '
        'B_FIYAT_BILGI
        '
        Me.B_FIYAT_BILGI.Location = New System.Drawing.Point(112, 6)
        Me.B_FIYAT_BILGI.Size = New System.Drawing.Size(100, 30)
        Me.B_FIYAT_BILGI.Name = "B_FIYAT_BILGI"
        Me.B_FIYAT_BILGI.TabIndex = 1
        Me.B_FIYAT_BILGI.Text = "Fiyatı Bilgi"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(218, 6)
        Me.Button10.Size = New System.Drawing.Size(100, 30)
        Me.Button10.Name = "Button10"
        Me.Button10.TabIndex = 2
        Me.Button10.Text = "..."
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(381, 92)
        Me.TextBox42.Size = New System.Drawing.Size(155, 21)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.TabIndex = 13
        '
        'L_BAR_TAS_DOSYA
        '
        Me.L_BAR_TAS_DOSYA.Location = New System.Drawing.Point(546, 96)
        Me.L_BAR_TAS_DOSYA.Size = New System.Drawing.Size(102, 13)
        Me.L_BAR_TAS_DOSYA.AutoSize = True
        Me.L_BAR_TAS_DOSYA.Name = "L_BAR_TAS_DOSYA"
        Me.L_BAR_TAS_DOSYA.TabIndex = 17
        Me.L_BAR_TAS_DOSYA.Text = "Barkod Tasarım Dosyası"
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(651, 92)
        Me.TextBox45.Size = New System.Drawing.Size(155, 21)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.TabIndex = 14
        '
        'L_BAR_BAS_ADET
        '
        Me.L_BAR_BAS_ADET.Location = New System.Drawing.Point(6, 121)
        Me.L_BAR_BAS_ADET.Size = New System.Drawing.Size(260, 13)
        Me.L_BAR_BAS_ADET.AutoSize = True
        Me.L_BAR_BAS_ADET.Name = "L_BAR_BAS_ADET"
        Me.L_BAR_BAS_ADET.TabIndex = 18
        Me.L_BAR_BAS_ADET.Text = "Barkod Basım Adedi"
        '
        'B_BARKOD_BAS
        '
        Me.B_BARKOD_BAS.Location = New System.Drawing.Point(324, 6)
        Me.B_BARKOD_BAS.Size = New System.Drawing.Size(100, 30)
        Me.B_BARKOD_BAS.Name = "B_BARKOD_BAS"
        Me.B_BARKOD_BAS.TabIndex = 3
        Me.B_BARKOD_BAS.Text = "Barkod Basım"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.RadioButton3)
        Me.GroupBox13.Controls.Add(Me.RadioButton4)
        Me.GroupBox13.Controls.Add(Me.TextBox17)
        Me.GroupBox13.Controls.Add(Me.L_AL_FIYAT)
        Me.GroupBox13.Controls.Add(Me.L_SAT_FIYAT)
        Me.GroupBox13.Controls.Add(Me.L_SAT_POL)
        Me.GroupBox13.Controls.Add(Me.L_AL_POL)
        Me.GroupBox13.Controls.Add(Me.ComboBox4)
        Me.GroupBox13.Controls.Add(Me.ComboBox5)
        Me.GroupBox13.Controls.Add(Me.ComboBox6)
        Me.GroupBox13.Controls.Add(Me.ComboBox7)
        Me.GroupBox13.Controls.Add(Me.L_FIY_CARP)
        Me.GroupBox13.Controls.Add(Me.TextBox46)
        Me.GroupBox13.Controls.Add(Me.L_ETIC_ESER)
        Me.GroupBox13.Controls.Add(Me.L_ETIC_SATICI)
        Me.GroupBox13.Controls.Add(Me.TextBox47)
        Me.GroupBox13.Controls.Add(Me.TextBox48)
        Me.GroupBox13.Controls.Add(Me.Button12)
        Me.GroupBox13.Location = New System.Drawing.Point(6, 171)
        Me.GroupBox13.Size = New System.Drawing.Size(822, 166)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.TabIndex = 7
        Me.GroupBox13.Text = ""
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(6, 56)
        Me.RadioButton3.Size = New System.Drawing.Size(260, 21)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.TabIndex = 1
        Me.RadioButton3.Text = ""
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(276, 56)
        Me.RadioButton4.Size = New System.Drawing.Size(260, 21)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.TabIndex = 2
        Me.RadioButton4.Text = ""
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(651, 56)
        Me.TextBox17.Size = New System.Drawing.Size(155, 21)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.TabIndex = 3
        '
        'L_AL_FIYAT
        '
        Me.L_AL_FIYAT.Location = New System.Drawing.Point(6, 85)
        Me.L_AL_FIYAT.Size = New System.Drawing.Size(102, 13)
        Me.L_AL_FIYAT.AutoSize = True
        Me.L_AL_FIYAT.Name = "L_AL_FIYAT"
        Me.L_AL_FIYAT.TabIndex = 7
        Me.L_AL_FIYAT.Text = "Alış Fiyatı"
        '
        'L_SAT_FIYAT
        '
        Me.L_SAT_FIYAT.Location = New System.Drawing.Point(276, 85)
        Me.L_SAT_FIYAT.Size = New System.Drawing.Size(102, 13)
        Me.L_SAT_FIYAT.AutoSize = True
        Me.L_SAT_FIYAT.Name = "L_SAT_FIYAT"
        Me.L_SAT_FIYAT.TabIndex = 8
        Me.L_SAT_FIYAT.Text = "Satış Fiyatı"
        '
        'L_SAT_POL
        '
        Me.L_SAT_POL.Location = New System.Drawing.Point(546, 85)
        Me.L_SAT_POL.Size = New System.Drawing.Size(102, 13)
        Me.L_SAT_POL.AutoSize = True
        Me.L_SAT_POL.Name = "L_SAT_POL"
        Me.L_SAT_POL.TabIndex = 9
        Me.L_SAT_POL.Text = "Satış Politikası"
        '
        'L_AL_POL
        '
        Me.L_AL_POL.Location = New System.Drawing.Point(6, 110)
        Me.L_AL_POL.Size = New System.Drawing.Size(102, 13)
        Me.L_AL_POL.AutoSize = True
        Me.L_AL_POL.Name = "L_AL_POL"
        Me.L_AL_POL.TabIndex = 13
        Me.L_AL_POL.Text = "Alış Politikası"
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(111, 81)
        Me.ComboBox4.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.TabIndex = 4
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(381, 81)
        Me.ComboBox5.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.TabIndex = 5
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(651, 81)
        Me.ComboBox6.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.TabIndex = 6
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(111, 106)
        Me.ComboBox7.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.TabIndex = 10
        '
        'L_FIY_CARP
        '
        Me.L_FIY_CARP.Location = New System.Drawing.Point(276, 110)
        Me.L_FIY_CARP.Size = New System.Drawing.Size(102, 13)
        Me.L_FIY_CARP.AutoSize = True
        Me.L_FIY_CARP.Name = "L_FIY_CARP"
        Me.L_FIY_CARP.TabIndex = 14
        Me.L_FIY_CARP.Text = "Fiy Çarpanı"
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(381, 106)
        Me.TextBox46.Size = New System.Drawing.Size(155, 21)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.TabIndex = 11
        '
        'L_ETIC_ESER
        '
        Me.L_ETIC_ESER.Location = New System.Drawing.Point(546, 110)
        Me.L_ETIC_ESER.Size = New System.Drawing.Size(102, 13)
        Me.L_ETIC_ESER.AutoSize = True
        Me.L_ETIC_ESER.Name = "L_ETIC_ESER"
        Me.L_ETIC_ESER.TabIndex = 15
        Me.L_ETIC_ESER.Text = "E-Ticaret Eser"
        '
        'L_ETIC_SATICI
        '
        Me.L_ETIC_SATICI.Location = New System.Drawing.Point(6, 135)
        Me.L_ETIC_SATICI.Size = New System.Drawing.Size(102, 13)
        Me.L_ETIC_SATICI.AutoSize = True
        Me.L_ETIC_SATICI.Name = "L_ETIC_SATICI"
        Me.L_ETIC_SATICI.TabIndex = 17
        Me.L_ETIC_SATICI.Text = "E-Ticaret Satıcı"
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(651, 106)
        Me.TextBox47.Size = New System.Drawing.Size(155, 21)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.TabIndex = 12
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(111, 131)
        Me.TextBox48.Size = New System.Drawing.Size(155, 21)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.TabIndex = 16
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(6, 20)
        Me.Button12.Size = New System.Drawing.Size(100, 30)
        Me.Button12.Name = "Button12"
        Me.Button12.TabIndex = 0
        Me.Button12.Text = "..."
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(6, 6)
        Me.Button13.Size = New System.Drawing.Size(100, 30)
        Me.Button13.Name = "Button13"
        Me.Button13.TabIndex = 0
        Me.Button13.Text = "..."
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(6, 80)
        Me.Label64.Size = New System.Drawing.Size(260, 13)
        Me.Label64.AutoSize = True
        Me.Label64.Name = "Label64"
        Me.Label64.TabIndex = 19
        Me.Label64.Text = ""
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(276, 80)
        Me.Label65.Size = New System.Drawing.Size(260, 13)
        Me.Label65.AutoSize = True
        Me.Label65.Name = "Label65"
        Me.Label65.TabIndex = 20
        Me.Label65.Text = ""
        '
        'L_MUH_ALIM
        '
        Me.L_MUH_ALIM.Location = New System.Drawing.Point(546, 80)
        Me.L_MUH_ALIM.Size = New System.Drawing.Size(102, 13)
        Me.L_MUH_ALIM.AutoSize = True
        Me.L_MUH_ALIM.Name = "L_MUH_ALIM"
        Me.L_MUH_ALIM.TabIndex = 21
        Me.L_MUH_ALIM.Text = "Alımlar"
        '
        'L_MUH_SATIS
        '
        Me.L_MUH_SATIS.Location = New System.Drawing.Point(6, 105)
        Me.L_MUH_SATIS.Size = New System.Drawing.Size(102, 13)
        Me.L_MUH_SATIS.AutoSize = True
        Me.L_MUH_SATIS.Name = "L_MUH_SATIS"
        Me.L_MUH_SATIS.TabIndex = 25
        Me.L_MUH_SATIS.Text = "Satışlar"
        '
        'L_MUH_SARF
        '
        Me.L_MUH_SARF.Location = New System.Drawing.Point(276, 105)
        Me.L_MUH_SARF.Size = New System.Drawing.Size(102, 13)
        Me.L_MUH_SARF.AutoSize = True
        Me.L_MUH_SARF.Name = "L_MUH_SARF"
        Me.L_MUH_SARF.TabIndex = 26
        Me.L_MUH_SARF.Text = "Sarflar"
        '
        'L_MUH_FIRE
        '
        Me.L_MUH_FIRE.Location = New System.Drawing.Point(546, 105)
        Me.L_MUH_FIRE.Size = New System.Drawing.Size(102, 13)
        Me.L_MUH_FIRE.AutoSize = True
        Me.L_MUH_FIRE.Name = "L_MUH_FIRE"
        Me.L_MUH_FIRE.TabIndex = 27
        Me.L_MUH_FIRE.Text = "Fireler"
        '
        'L_MUH_URGIR
        '
        Me.L_MUH_URGIR.Location = New System.Drawing.Point(6, 130)
        Me.L_MUH_URGIR.Size = New System.Drawing.Size(102, 13)
        Me.L_MUH_URGIR.AutoSize = True
        Me.L_MUH_URGIR.Name = "L_MUH_URGIR"
        Me.L_MUH_URGIR.TabIndex = 31
        Me.L_MUH_URGIR.Text = "Üretimden Giriş"
        '
        'L_MUH_ALIADE
        '
        Me.L_MUH_ALIADE.Location = New System.Drawing.Point(276, 130)
        Me.L_MUH_ALIADE.Size = New System.Drawing.Size(102, 13)
        Me.L_MUH_ALIADE.AutoSize = True
        Me.L_MUH_ALIADE.Name = "L_MUH_ALIADE"
        Me.L_MUH_ALIADE.TabIndex = 32
        Me.L_MUH_ALIADE.Text = "Alış İadeleri"
        '
        'L_MUH_SATIADE
        '
        Me.L_MUH_SATIADE.Location = New System.Drawing.Point(546, 130)
        Me.L_MUH_SATIADE.Size = New System.Drawing.Size(102, 13)
        Me.L_MUH_SATIADE.AutoSize = True
        Me.L_MUH_SATIADE.Name = "L_MUH_SATIADE"
        Me.L_MUH_SATIADE.TabIndex = 33
        Me.L_MUH_SATIADE.Text = "Satış İadeleri"
        '
        'L_MUH_DIGERGIR
        '
        Me.L_MUH_DIGERGIR.Location = New System.Drawing.Point(6, 155)
        Me.L_MUH_DIGERGIR.Size = New System.Drawing.Size(102, 13)
        Me.L_MUH_DIGERGIR.AutoSize = True
        Me.L_MUH_DIGERGIR.Name = "L_MUH_DIGERGIR"
        Me.L_MUH_DIGERGIR.TabIndex = 37
        Me.L_MUH_DIGERGIR.Text = "Diğer Girişler"
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(651, 76)
        Me.TextBox50.Size = New System.Drawing.Size(155, 21)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.TabIndex = 18
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(111, 101)
        Me.TextBox49.Size = New System.Drawing.Size(155, 21)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.TabIndex = 22
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(381, 101)
        Me.TextBox51.Size = New System.Drawing.Size(155, 21)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.TabIndex = 23
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(651, 101)
        Me.TextBox52.Size = New System.Drawing.Size(155, 21)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.TabIndex = 24
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(111, 126)
        Me.TextBox54.Size = New System.Drawing.Size(155, 21)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.TabIndex = 28
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(381, 126)
        Me.TextBox55.Size = New System.Drawing.Size(155, 21)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.TabIndex = 29
        '
        'TextBox56
        '
        Me.TextBox56.Location = New System.Drawing.Point(651, 126)
        Me.TextBox56.Size = New System.Drawing.Size(155, 21)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.TabIndex = 30
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(111, 151)
        Me.TextBox57.Size = New System.Drawing.Size(155, 21)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.TabIndex = 34
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(112, 6)
        Me.Button14.Size = New System.Drawing.Size(100, 30)
        Me.Button14.Name = "Button14"
        Me.Button14.TabIndex = 1
        Me.Button14.Text = "..."
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(218, 6)
        Me.Button15.Size = New System.Drawing.Size(100, 30)
        Me.Button15.Name = "Button15"
        Me.Button15.TabIndex = 2
        Me.Button15.Text = "..."
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(324, 6)
        Me.Button16.Size = New System.Drawing.Size(100, 30)
        Me.Button16.Name = "Button16"
        Me.Button16.TabIndex = 3
        Me.Button16.Text = "..."
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(430, 6)
        Me.Button17.Size = New System.Drawing.Size(100, 30)
        Me.Button17.Name = "Button17"
        Me.Button17.TabIndex = 4
        Me.Button17.Text = "..."
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(536, 6)
        Me.Button19.Size = New System.Drawing.Size(100, 30)
        Me.Button19.Name = "Button19"
        Me.Button19.TabIndex = 5
        Me.Button19.Text = "..."
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(642, 6)
        Me.Button20.Size = New System.Drawing.Size(100, 30)
        Me.Button20.Name = "Button20"
        Me.Button20.TabIndex = 6
        Me.Button20.Text = "..."
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(748, 6)
        Me.Button21.Size = New System.Drawing.Size(100, 30)
        Me.Button21.Name = "Button21"
        Me.Button21.TabIndex = 7
        Me.Button21.Text = "..."
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(854, 6)
        Me.Button22.Size = New System.Drawing.Size(100, 30)
        Me.Button22.Name = "Button22"
        Me.Button22.TabIndex = 8
        Me.Button22.Text = "..."
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(6, 40)
        Me.Button26.Size = New System.Drawing.Size(100, 30)
        Me.Button26.Name = "Button26"
        Me.Button26.TabIndex = 9
        Me.Button26.Text = "..."
        '
        'L_H_TARIH_ARALIK
        '
        Me.L_H_TARIH_ARALIK.Location = New System.Drawing.Point(276, 155)
        Me.L_H_TARIH_ARALIK.Size = New System.Drawing.Size(102, 13)
        Me.L_H_TARIH_ARALIK.AutoSize = True
        Me.L_H_TARIH_ARALIK.Name = "L_H_TARIH_ARALIK"
        Me.L_H_TARIH_ARALIK.TabIndex = 38
        Me.L_H_TARIH_ARALIK.Text = "Hareket Tarih Aralığı"
        '
        'TextBox61
        '
        Me.TextBox61.Location = New System.Drawing.Point(381, 151)
        Me.TextBox61.Size = New System.Drawing.Size(155, 21)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.TabIndex = 35
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(651, 151)
        Me.TextBox62.Size = New System.Drawing.Size(155, 21)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.TabIndex = 36
        '
        'L_H_CARI_KOD
        '
        Me.L_H_CARI_KOD.Location = New System.Drawing.Point(6, 180)
        Me.L_H_CARI_KOD.Size = New System.Drawing.Size(102, 13)
        Me.L_H_CARI_KOD.AutoSize = True
        Me.L_H_CARI_KOD.Name = "L_H_CARI_KOD"
        Me.L_H_CARI_KOD.TabIndex = 42
        Me.L_H_CARI_KOD.Text = "Hareket Cari Kodu"
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(111, 176)
        Me.TextBox63.Size = New System.Drawing.Size(155, 21)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.TabIndex = 39
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(112, 40)
        Me.Button30.Size = New System.Drawing.Size(100, 30)
        Me.Button30.Name = "Button30"
        Me.Button30.TabIndex = 10
        Me.Button30.Text = "..."
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(276, 180)
        Me.Label81.Size = New System.Drawing.Size(102, 13)
        Me.Label81.AutoSize = True
        Me.Label81.Name = "Label81"
        Me.Label81.TabIndex = 43
        Me.Label81.Text = ""
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(546, 180)
        Me.Label82.Size = New System.Drawing.Size(102, 13)
        Me.Label82.AutoSize = True
        Me.Label82.Name = "Label82"
        Me.Label82.TabIndex = 44
        Me.Label82.Text = ""
        '
        'L_EK_BARKOD
        '
        Me.L_EK_BARKOD.Location = New System.Drawing.Point(6, 205)
        Me.L_EK_BARKOD.Size = New System.Drawing.Size(102, 13)
        Me.L_EK_BARKOD.AutoSize = True
        Me.L_EK_BARKOD.Name = "L_EK_BARKOD"
        Me.L_EK_BARKOD.TabIndex = 46
        Me.L_EK_BARKOD.Text = "Ek Barkod"
        '
        'TextBox64
        '
        Me.TextBox64.Location = New System.Drawing.Point(381, 176)
        Me.TextBox64.Size = New System.Drawing.Size(155, 21)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.TabIndex = 40
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(218, 40)
        Me.Button31.Size = New System.Drawing.Size(100, 30)
        Me.Button31.Name = "Button31"
        Me.Button31.TabIndex = 11
        Me.Button31.Text = "Ekle"
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(324, 40)
        Me.Button32.Size = New System.Drawing.Size(100, 30)
        Me.Button32.Name = "Button32"
        Me.Button32.TabIndex = 12
        Me.Button32.Text = "Sil"
        '
        'L_ETIC_KRESIM
        '
        Me.L_ETIC_KRESIM.Location = New System.Drawing.Point(6, 10)
        Me.L_ETIC_KRESIM.Size = New System.Drawing.Size(260, 13)
        Me.L_ETIC_KRESIM.AutoSize = True
        Me.L_ETIC_KRESIM.Name = "L_ETIC_KRESIM"
        Me.L_ETIC_KRESIM.TabIndex = 0
        Me.L_ETIC_KRESIM.Text = "E-Ticaret Küçük Resim"
        '
        'L_ETIC_BRESIM
        '
        Me.L_ETIC_BRESIM.Location = New System.Drawing.Point(276, 10)
        Me.L_ETIC_BRESIM.Size = New System.Drawing.Size(260, 13)
        Me.L_ETIC_BRESIM.AutoSize = True
        Me.L_ETIC_BRESIM.Name = "L_ETIC_BRESIM"
        Me.L_ETIC_BRESIM.TabIndex = 1
        Me.L_ETIC_BRESIM.Text = "E-Ticaret Büyük Resim"
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(651, 176)
        Me.TextBox65.Size = New System.Drawing.Size(155, 21)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.TabIndex = 41
        '
        'TextBox66
        '
        Me.TextBox66.Location = New System.Drawing.Point(111, 201)
        Me.TextBox66.Size = New System.Drawing.Size(155, 21)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.TabIndex = 45
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(430, 40)
        Me.Button33.Size = New System.Drawing.Size(100, 30)
        Me.Button33.Name = "Button33"
        Me.Button33.TabIndex = 13
        Me.Button33.Text = "..."
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(536, 40)
        Me.Button34.Size = New System.Drawing.Size(100, 30)
        Me.Button34.Name = "Button34"
        Me.Button34.TabIndex = 14
        Me.Button34.Text = "..."
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(642, 40)
        Me.Button35.Size = New System.Drawing.Size(100, 30)
        Me.Button35.Name = "Button35"
        Me.Button35.TabIndex = 15
        Me.Button35.Text = "..."
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(748, 40)
        Me.Button36.Size = New System.Drawing.Size(100, 30)
        Me.Button36.Name = "Button36"
        Me.Button36.TabIndex = 16
        Me.Button36.Text = "..."
        '
        'B_MUH_HESAP
        '
        Me.B_MUH_HESAP.Location = New System.Drawing.Point(854, 40)
        Me.B_MUH_HESAP.Size = New System.Drawing.Size(100, 30)
        Me.B_MUH_HESAP.Name = "B_MUH_HESAP"
        Me.B_MUH_HESAP.TabIndex = 17
        Me.B_MUH_HESAP.Text = "Hesapları"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.ComboBox8)
        Me.GroupBox14.Controls.Add(Me.ComboBox9)
        Me.GroupBox14.Controls.Add(Me.L_OZ_FI_1)
        Me.GroupBox14.Controls.Add(Me.TextBox67)
        Me.GroupBox14.Controls.Add(Me.TextBox68)
        Me.GroupBox14.Controls.Add(Me.L_OZ_FI_2)
        Me.GroupBox14.Controls.Add(Me.L_OZ_FI_3)
        Me.GroupBox14.Controls.Add(Me.L_OZ_FI_4)
        Me.GroupBox14.Controls.Add(Me.L_OZ_FI_5)
        Me.GroupBox14.Controls.Add(Me.L_OZ_FI_6)
        Me.GroupBox14.Controls.Add(Me.TextBox69)
        Me.GroupBox14.Controls.Add(Me.TextBox70)
        Me.GroupBox14.Controls.Add(Me.TextBox71)
        Me.GroupBox14.Controls.Add(Me.TextBox72)
        Me.GroupBox14.Controls.Add(Me.ComboBox10)
        Me.GroupBox14.Controls.Add(Me.ComboBox11)
        Me.GroupBox14.Controls.Add(Me.ComboBox12)
        Me.GroupBox14.Controls.Add(Me.ComboBox13)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 71)
        Me.GroupBox14.Size = New System.Drawing.Size(552, 180)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.TabIndex = 7
        Me.GroupBox14.Text = ""
        '
        'ComboBox8
        '
        Me.ComboBox8.Location = New System.Drawing.Point(111, 20)
        Me.ComboBox8.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.TabIndex = 0
        '
        'ComboBox9
        '
        Me.ComboBox9.Location = New System.Drawing.Point(381, 20)
        Me.ComboBox9.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.TabIndex = 1
        '
        'L_OZ_FI_1
        '
        Me.L_OZ_FI_1.Location = New System.Drawing.Point(6, 49)
        Me.L_OZ_FI_1.Size = New System.Drawing.Size(102, 13)
        Me.L_OZ_FI_1.AutoSize = True
        Me.L_OZ_FI_1.Name = "L_OZ_FI_1"
        Me.L_OZ_FI_1.TabIndex = 4
        Me.L_OZ_FI_1.Text = "Özel Fiyat 1"
        '
        'TextBox67
        '
        Me.TextBox67.Location = New System.Drawing.Point(111, 45)
        Me.TextBox67.Size = New System.Drawing.Size(155, 21)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.TabIndex = 2
        '
        'TextBox68
        '
        Me.TextBox68.Location = New System.Drawing.Point(381, 45)
        Me.TextBox68.Size = New System.Drawing.Size(155, 21)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.TabIndex = 3
        '
        'L_OZ_FI_2
        '
        Me.L_OZ_FI_2.Location = New System.Drawing.Point(6, 74)
        Me.L_OZ_FI_2.Size = New System.Drawing.Size(102, 13)
        Me.L_OZ_FI_2.AutoSize = True
        Me.L_OZ_FI_2.Name = "L_OZ_FI_2"
        Me.L_OZ_FI_2.TabIndex = 7
        Me.L_OZ_FI_2.Text = "Özel Fiyat 2"
        '
        'L_OZ_FI_3
        '
        Me.L_OZ_FI_3.Location = New System.Drawing.Point(276, 74)
        Me.L_OZ_FI_3.Size = New System.Drawing.Size(102, 13)
        Me.L_OZ_FI_3.AutoSize = True
        Me.L_OZ_FI_3.Name = "L_OZ_FI_3"
        Me.L_OZ_FI_3.TabIndex = 8
        Me.L_OZ_FI_3.Text = "Özel Fiyat 3"
        '
        'L_OZ_FI_4
        '
        Me.L_OZ_FI_4.Location = New System.Drawing.Point(6, 99)
        Me.L_OZ_FI_4.Size = New System.Drawing.Size(102, 13)
        Me.L_OZ_FI_4.AutoSize = True
        Me.L_OZ_FI_4.Name = "L_OZ_FI_4"
        Me.L_OZ_FI_4.TabIndex = 11
        Me.L_OZ_FI_4.Text = "Özel Fiyat 4"
        '
        'L_OZ_FI_5
        '
        Me.L_OZ_FI_5.Location = New System.Drawing.Point(276, 99)
        Me.L_OZ_FI_5.Size = New System.Drawing.Size(102, 13)
        Me.L_OZ_FI_5.AutoSize = True
        Me.L_OZ_FI_5.Name = "L_OZ_FI_5"
        Me.L_OZ_FI_5.TabIndex = 12
        Me.L_OZ_FI_5.Text = "Özel Fiyat 5"
        '
        'L_OZ_FI_6
        '
        Me.L_OZ_FI_6.Location = New System.Drawing.Point(6, 124)
        Me.L_OZ_FI_6.Size = New System.Drawing.Size(102, 13)
        Me.L_OZ_FI_6.AutoSize = True
        Me.L_OZ_FI_6.Name = "L_OZ_FI_6"
        Me.L_OZ_FI_6.TabIndex = 15
        Me.L_OZ_FI_6.Text = "Özel Fiyat 6"
        '
        'TextBox69
        '
        Me.TextBox69.Location = New System.Drawing.Point(111, 70)
        Me.TextBox69.Size = New System.Drawing.Size(155, 21)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.TabIndex = 5
        '
        'TextBox70
        '
        Me.TextBox70.Location = New System.Drawing.Point(381, 70)
        Me.TextBox70.Size = New System.Drawing.Size(155, 21)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.TabIndex = 6
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(111, 95)
        Me.TextBox71.Size = New System.Drawing.Size(155, 21)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.TabIndex = 9
        '
        'TextBox72
        '
        Me.TextBox72.Location = New System.Drawing.Point(381, 95)
        Me.TextBox72.Size = New System.Drawing.Size(155, 21)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.TabIndex = 10
        '
        'ComboBox10
        '
        Me.ComboBox10.Location = New System.Drawing.Point(111, 120)
        Me.ComboBox10.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.TabIndex = 13
        '
        'ComboBox11
        '
        Me.ComboBox11.Location = New System.Drawing.Point(381, 120)
        Me.ComboBox11.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.TabIndex = 14
        '
        'ComboBox12
        '
        Me.ComboBox12.Location = New System.Drawing.Point(111, 145)
        Me.ComboBox12.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.TabIndex = 16
        '
        'ComboBox13
        '
        Me.ComboBox13.Location = New System.Drawing.Point(381, 145)
        Me.ComboBox13.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.TabIndex = 17
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage10)
        Me.TabControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Location = New System.Drawing.Point(564, 71)
        Me.TabControl2.Size = New System.Drawing.Size(422, 459)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.TabIndex = 8
        '
        'TabPage10
        '
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Size = New System.Drawing.Size(414, 433)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Text = "Diğer"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'B_LISTE
        '
        Me.B_LISTE.Location = New System.Drawing.Point(6, 6)
        Me.B_LISTE.Size = New System.Drawing.Size(100, 30)
        Me.B_LISTE.Name = "B_LISTE"
        Me.B_LISTE.TabIndex = 0
        Me.B_LISTE.Text = "Liste"
        '
        'L_DIG_SEC_DEPO
        '
        Me.L_DIG_SEC_DEPO.Location = New System.Drawing.Point(6, 46)
        Me.L_DIG_SEC_DEPO.Size = New System.Drawing.Size(260, 13)
        Me.L_DIG_SEC_DEPO.AutoSize = True
        Me.L_DIG_SEC_DEPO.Name = "L_DIG_SEC_DEPO"
        Me.L_DIG_SEC_DEPO.TabIndex = 4
        Me.L_DIG_SEC_DEPO.Text = "Diğer Seçili Depo"
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(276, 46)
        Me.Label93.Size = New System.Drawing.Size(260, 13)
        Me.Label93.AutoSize = True
        Me.Label93.Name = "Label93"
        Me.Label93.TabIndex = 5
        Me.Label93.Text = ""
        '
        'B_KOPYALA
        '
        Me.B_KOPYALA.Location = New System.Drawing.Point(112, 6)
        Me.B_KOPYALA.Size = New System.Drawing.Size(100, 30)
        Me.B_KOPYALA.Name = "B_KOPYALA"
        Me.B_KOPYALA.TabIndex = 1
        Me.B_KOPYALA.Text = "Kopyala"
        '
        'B_YAPISTIR
        '
        Me.B_YAPISTIR.Location = New System.Drawing.Point(218, 6)
        Me.B_YAPISTIR.Size = New System.Drawing.Size(100, 30)
        Me.B_YAPISTIR.Name = "B_YAPISTIR"
        Me.B_YAPISTIR.TabIndex = 2
        Me.B_YAPISTIR.Text = "Yapıştır"
        '
        'Label94
        '
        Me.Label94.Location = New System.Drawing.Point(546, 46)
        Me.Label94.Size = New System.Drawing.Size(102, 13)
        Me.Label94.AutoSize = True
        Me.Label94.Name = "Label94"
        Me.Label94.TabIndex = 6
        Me.Label94.Text = ""
        '
        'TextBox73
        '
        Me.TextBox73.Location = New System.Drawing.Point(651, 42)
        Me.TextBox73.Size = New System.Drawing.Size(155, 21)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.TabIndex = 3
        '
        'L_H_DEPO_SEC
        '
        Me.L_H_DEPO_SEC.Location = New System.Drawing.Point(6, 46)
        Me.L_H_DEPO_SEC.Size = New System.Drawing.Size(102, 13)
        Me.L_H_DEPO_SEC.AutoSize = True
        Me.L_H_DEPO_SEC.Name = "L_H_DEPO_SEC"
        Me.L_H_DEPO_SEC.TabIndex = 6
        Me.L_H_DEPO_SEC.Text = "Hareket Depo Seçili"
        '
        'ComboBox14
        '
        Me.ComboBox14.Location = New System.Drawing.Point(111, 42)
        Me.ComboBox14.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.TabIndex = 3
        '
        'L_DIG_SAY_SONUC
        '
        Me.L_DIG_SAY_SONUC.Location = New System.Drawing.Point(276, 46)
        Me.L_DIG_SAY_SONUC.Size = New System.Drawing.Size(102, 13)
        Me.L_DIG_SAY_SONUC.AutoSize = True
        Me.L_DIG_SAY_SONUC.Name = "L_DIG_SAY_SONUC"
        Me.L_DIG_SAY_SONUC.TabIndex = 7
        Me.L_DIG_SAY_SONUC.Text = "Diğer Sayım Sonucu"
        '
        'TextBox74
        '
        Me.TextBox74.Location = New System.Drawing.Point(381, 42)
        Me.TextBox74.Size = New System.Drawing.Size(155, 21)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.TabIndex = 4
        '
        'ComboBox15
        '
        Me.ComboBox15.Location = New System.Drawing.Point(651, 42)
        Me.ComboBox15.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.TabIndex = 5
        '
        'B_ISLEM_GERCEK
        '
        Me.B_ISLEM_GERCEK.Location = New System.Drawing.Point(6, 6)
        Me.B_ISLEM_GERCEK.Size = New System.Drawing.Size(100, 30)
        Me.B_ISLEM_GERCEK.Name = "B_ISLEM_GERCEK"
        Me.B_ISLEM_GERCEK.TabIndex = 0
        Me.B_ISLEM_GERCEK.Text = "İşlemi Gerçekleştir"
        '
        'C_BARKOD
        '
        Me.C_BARKOD.Location = New System.Drawing.Point(111, 67)
        Me.C_BARKOD.Size = New System.Drawing.Size(155, 21)
        Me.C_BARKOD.Name = "C_BARKOD"
        Me.C_BARKOD.TabIndex = 8
        '
        'B_DETAY_GOR
        '
        Me.B_DETAY_GOR.Location = New System.Drawing.Point(112, 6)
        Me.B_DETAY_GOR.Size = New System.Drawing.Size(100, 30)
        Me.B_DETAY_GOR.Name = "B_DETAY_GOR"
        Me.B_DETAY_GOR.TabIndex = 1
        Me.B_DETAY_GOR.Text = "Detay Gör"
        '
        'L_RAF_YERI
        '
        Me.L_RAF_YERI.Location = New System.Drawing.Point(276, 71)
        Me.L_RAF_YERI.Size = New System.Drawing.Size(102, 13)
        Me.L_RAF_YERI.AutoSize = True
        Me.L_RAF_YERI.Name = "L_RAF_YERI"
        Me.L_RAF_YERI.TabIndex = 11
        Me.L_RAF_YERI.Text = "Raf Yeri"
        '
        'TextBox79
        '
        Me.TextBox79.Location = New System.Drawing.Point(381, 67)
        Me.TextBox79.Size = New System.Drawing.Size(155, 21)
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.TabIndex = 9
        '
        'L_GRUP5
        '
        Me.L_GRUP5.Location = New System.Drawing.Point(546, 71)
        Me.L_GRUP5.Size = New System.Drawing.Size(102, 13)
        Me.L_GRUP5.AutoSize = True
        Me.L_GRUP5.Name = "L_GRUP5"
        Me.L_GRUP5.TabIndex = 12
        Me.L_GRUP5.Text = "Grup 5"
        '
        'L_GRUP6
        '
        Me.L_GRUP6.Location = New System.Drawing.Point(6, 96)
        Me.L_GRUP6.Size = New System.Drawing.Size(102, 13)
        Me.L_GRUP6.AutoSize = True
        Me.L_GRUP6.Name = "L_GRUP6"
        Me.L_GRUP6.TabIndex = 16
        Me.L_GRUP6.Text = "Grup 6"
        '
        'TextBox81
        '
        Me.TextBox81.Location = New System.Drawing.Point(651, 67)
        Me.TextBox81.Size = New System.Drawing.Size(155, 21)
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.TabIndex = 10
        '
        'TextBox82
        '
        Me.TextBox82.Location = New System.Drawing.Point(111, 92)
        Me.TextBox82.Size = New System.Drawing.Size(155, 21)
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.TabIndex = 13
        '
        'L_BAR_KOP_SAY
        '
        Me.L_BAR_KOP_SAY.Location = New System.Drawing.Point(276, 96)
        Me.L_BAR_KOP_SAY.Size = New System.Drawing.Size(102, 13)
        Me.L_BAR_KOP_SAY.AutoSize = True
        Me.L_BAR_KOP_SAY.Name = "L_BAR_KOP_SAY"
        Me.L_BAR_KOP_SAY.TabIndex = 17
        Me.L_BAR_KOP_SAY.Text = "Barkod Kopya Sayım"
        '
        'TextBox83
        '
        Me.TextBox83.Location = New System.Drawing.Point(381, 92)
        Me.TextBox83.Size = New System.Drawing.Size(155, 21)
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.TabIndex = 14
        '
        'ComboBox16
        '
        Me.ComboBox16.Location = New System.Drawing.Point(651, 92)
        Me.ComboBox16.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.TabIndex = 15
        '
        'ComboBox17
        '
        Me.ComboBox17.Location = New System.Drawing.Point(111, 117)
        Me.ComboBox17.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.TabIndex = 18
        '
        'ComboBox16_1
        '
        Me.ComboBox16_1.Location = New System.Drawing.Point(381, 117)
        Me.ComboBox16_1.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox16_1.Name = "ComboBox16_1"
        Me.ComboBox16_1.TabIndex = 19
        '
        'ComboBox17_1
        '
        Me.ComboBox17_1.Location = New System.Drawing.Point(651, 117)
        Me.ComboBox17_1.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox17_1.Name = "ComboBox17_1"
        Me.ComboBox17_1.TabIndex = 20
        '
        'L_ETIC_PESFIYAT
        '
        Me.L_ETIC_PESFIYAT.Location = New System.Drawing.Point(546, 10)
        Me.L_ETIC_PESFIYAT.Size = New System.Drawing.Size(260, 13)
        Me.L_ETIC_PESFIYAT.AutoSize = True
        Me.L_ETIC_PESFIYAT.Name = "L_ETIC_PESFIYAT"
        Me.L_ETIC_PESFIYAT.TabIndex = 2
        Me.L_ETIC_PESFIYAT.Text = "E-Ticaret Peşin Fiyat"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(111, 142)
        Me.TextBox43.Size = New System.Drawing.Size(155, 21)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.TabIndex = 21
        '
        'L_ETIC_VADEFIYAT
        '
        Me.L_ETIC_VADEFIYAT.Location = New System.Drawing.Point(6, 35)
        Me.L_ETIC_VADEFIYAT.Size = New System.Drawing.Size(260, 13)
        Me.L_ETIC_VADEFIYAT.AutoSize = True
        Me.L_ETIC_VADEFIYAT.Name = "L_ETIC_VADEFIYAT"
        Me.L_ETIC_VADEFIYAT.TabIndex = 3
        Me.L_ETIC_VADEFIYAT.Text = "E-Ticaret Vadeli Fiyat"
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(381, 142)
        Me.TextBox44.Size = New System.Drawing.Size(155, 21)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.TabIndex = 22
        '
        'TextBox76
        '
        Me.TextBox76.Location = New System.Drawing.Point(651, 142)
        Me.TextBox76.Size = New System.Drawing.Size(155, 21)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.TabIndex = 23
        '
        'L_EXT_POS_KISIM
        '
        Me.L_EXT_POS_KISIM.Location = New System.Drawing.Point(6, 171)
        Me.L_EXT_POS_KISIM.Size = New System.Drawing.Size(102, 13)
        Me.L_EXT_POS_KISIM.AutoSize = True
        Me.L_EXT_POS_KISIM.Name = "L_EXT_POS_KISIM"
        Me.L_EXT_POS_KISIM.TabIndex = 26
        Me.L_EXT_POS_KISIM.Text = "Pos Kısım"
        '
        'TextBox75
        '
        Me.TextBox75.Location = New System.Drawing.Point(111, 167)
        Me.TextBox75.Size = New System.Drawing.Size(155, 21)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.TabIndex = 24
        '
        'L_EXT_TERAZI
        '
        Me.L_EXT_TERAZI.Location = New System.Drawing.Point(276, 171)
        Me.L_EXT_TERAZI.Size = New System.Drawing.Size(260, 13)
        Me.L_EXT_TERAZI.AutoSize = True
        Me.L_EXT_TERAZI.Name = "L_EXT_TERAZI"
        Me.L_EXT_TERAZI.TabIndex = 27
        Me.L_EXT_TERAZI.Text = "Terazi"
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(218, 6)
        Me.Button25.Size = New System.Drawing.Size(100, 30)
        Me.Button25.Name = "Button25"
        Me.Button25.TabIndex = 2
        Me.Button25.Text = "..."
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(546, 171)
        Me.Label78.Size = New System.Drawing.Size(102, 13)
        Me.Label78.AutoSize = True
        Me.Label78.Name = "Label78"
        Me.Label78.TabIndex = 28
        Me.Label78.Text = ""
        '
        'TextBox60
        '
        Me.TextBox60.Location = New System.Drawing.Point(651, 167)
        Me.TextBox60.Size = New System.Drawing.Size(155, 21)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.TabIndex = 25
        '
        'L_EXT_OTV_KOD
        '
        Me.L_EXT_OTV_KOD.Location = New System.Drawing.Point(6, 196)
        Me.L_EXT_OTV_KOD.Size = New System.Drawing.Size(260, 13)
        Me.L_EXT_OTV_KOD.AutoSize = True
        Me.L_EXT_OTV_KOD.Name = "L_EXT_OTV_KOD"
        Me.L_EXT_OTV_KOD.TabIndex = 31
        Me.L_EXT_OTV_KOD.Text = "ÖTV Kodu"
        '
        'L_GRUP3
        '
        Me.L_GRUP3.Location = New System.Drawing.Point(276, 196)
        Me.L_GRUP3.Size = New System.Drawing.Size(102, 13)
        Me.L_GRUP3.AutoSize = True
        Me.L_GRUP3.Name = "L_GRUP3"
        Me.L_GRUP3.TabIndex = 32
        Me.L_GRUP3.Text = "Grup 3"
        '
        'L_GRUP4
        '
        Me.L_GRUP4.Location = New System.Drawing.Point(546, 196)
        Me.L_GRUP4.Size = New System.Drawing.Size(102, 13)
        Me.L_GRUP4.AutoSize = True
        Me.L_GRUP4.Name = "L_GRUP4"
        Me.L_GRUP4.TabIndex = 33
        Me.L_GRUP4.Text = "Grup 4"
        '
        'ComboBox20
        '
        Me.ComboBox20.Location = New System.Drawing.Point(381, 192)
        Me.ComboBox20.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.TabIndex = 29
        '
        'ComboBox20_1
        '
        Me.ComboBox20_1.Location = New System.Drawing.Point(651, 192)
        Me.ComboBox20_1.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox20_1.Name = "ComboBox20_1"
        Me.ComboBox20_1.TabIndex = 30
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(6, 221)
        Me.Panel1.Size = New System.Drawing.Size(10, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 34
        Me.Panel1.Text = ""
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(22, 221)
        Me.Panel2.Size = New System.Drawing.Size(10, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 35
        Me.Panel2.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(38, 221)
        Me.Panel3.Size = New System.Drawing.Size(10, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.TabIndex = 36
        Me.Panel3.Text = ""
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(54, 221)
        Me.Panel4.Size = New System.Drawing.Size(10, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.TabIndex = 37
        Me.Panel4.Text = ""
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(70, 221)
        Me.GroupBox8.Size = New System.Drawing.Size(10, 4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabIndex = 38
        Me.GroupBox8.Text = ""
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.LinkLabel2)
        Me.GroupBox15.Controls.Add(Me.Button24)
        Me.GroupBox15.Controls.Add(Me.Button23)
        Me.GroupBox15.Controls.Add(Me.Label16)
        Me.GroupBox15.Controls.Add(Me.ComboBox21)
        Me.GroupBox15.Controls.Add(Me.B_EXT_YEDEKLE)
        Me.GroupBox15.Controls.Add(Me.Button2)
        Me.GroupBox15.Controls.Add(Me.Button7)
        Me.GroupBox15.Controls.Add(Me.Label1)
        Me.GroupBox15.Controls.Add(Me.DGV5)
        Me.GroupBox15.Controls.Add(Me.ComboBox23)
        Me.GroupBox15.Controls.Add(Me.ComboBox22)
        Me.GroupBox15.Controls.Add(Me.PictureBox2)
        Me.GroupBox15.Location = New System.Drawing.Point(6, 146)
        Me.GroupBox15.Size = New System.Drawing.Size(552, 408)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.TabIndex = 21
        Me.GroupBox15.Text = ""
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Location = New System.Drawing.Point(6, 60)
        Me.LinkLabel2.Size = New System.Drawing.Size(260, 13)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.TabIndex = 6
        Me.LinkLabel2.Text = ""
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(6, 20)
        Me.Button24.Size = New System.Drawing.Size(100, 30)
        Me.Button24.Name = "Button24"
        Me.Button24.TabIndex = 0
        Me.Button24.Text = "Ekle"
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(112, 20)
        Me.Button23.Size = New System.Drawing.Size(100, 30)
        Me.Button23.Name = "Button23"
        Me.Button23.TabIndex = 1
        Me.Button23.Text = "Sil"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(276, 60)
        Me.Label16.Size = New System.Drawing.Size(102, 13)
        Me.Label16.AutoSize = True
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 7
        Me.Label16.Text = ""
        '
        'ComboBox21
        '
        Me.ComboBox21.Location = New System.Drawing.Point(381, 56)
        Me.ComboBox21.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.TabIndex = 5
        '
        'B_EXT_YEDEKLE
        '
        Me.B_EXT_YEDEKLE.Location = New System.Drawing.Point(218, 20)
        Me.B_EXT_YEDEKLE.Size = New System.Drawing.Size(100, 30)
        Me.B_EXT_YEDEKLE.Name = "B_EXT_YEDEKLE"
        Me.B_EXT_YEDEKLE.TabIndex = 2
        Me.B_EXT_YEDEKLE.Text = "Yedekle"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(324, 20)
        Me.Button2.Size = New System.Drawing.Size(100, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "..."
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(430, 20)
        Me.Button7.Size = New System.Drawing.Size(100, 30)
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 4
        Me.Button7.Text = "..."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 85)
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.AutoSize = True
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 10
        Me.Label1.Text = ""
        '
        'DGV5
        '
        Me.DGV5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV5.Location = New System.Drawing.Point(6, 216)
        Me.DGV5.Size = New System.Drawing.Size(540, 180)
        Me.DGV5.BackColor = System.Drawing.Color.White
        Me.DGV5.Name = "DGV5"
        Me.DGV5.TabIndex = 12
        '
        'ComboBox23
        '
        Me.ComboBox23.Location = New System.Drawing.Point(111, 81)
        Me.ComboBox23.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.TabIndex = 8
        '
        'ComboBox22
        '
        Me.ComboBox22.Location = New System.Drawing.Point(381, 81)
        Me.ComboBox22.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.TabIndex = 9
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(6, 110)
        Me.PictureBox2.Size = New System.Drawing.Size(120, 100)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabIndex = 11
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.L_YAORT)
        Me.GroupBox16.Controls.Add(Me.L_FIFO)
        Me.GroupBox16.Controls.Add(Me.L_LIFO)
        Me.GroupBox16.Controls.Add(Me.Label9)
        Me.GroupBox16.Controls.Add(Me.Label15)
        Me.GroupBox16.Controls.Add(Me.Label7)
        Me.GroupBox16.Controls.Add(Me.Label8)
        Me.GroupBox16.Controls.Add(Me.Label6)
        Me.GroupBox16.Controls.Add(Me.Label5)
        Me.GroupBox16.Controls.Add(Me.Label3)
        Me.GroupBox16.Controls.Add(Me.Tmetin2)
        Me.GroupBox16.Controls.Add(Me.Tmetin1)
        Me.GroupBox16.Controls.Add(Me.Label2)
        Me.GroupBox16.Controls.Add(Me.ComboBox25)
        Me.GroupBox16.Controls.Add(Me.ComboBox24)
        Me.GroupBox16.Controls.Add(Me.Label4)
        Me.GroupBox16.Controls.Add(Me.TextBox59)
        Me.GroupBox16.Controls.Add(Me.Label11)
        Me.GroupBox16.Location = New System.Drawing.Point(6, 560)
        Me.GroupBox16.Size = New System.Drawing.Size(822, 155)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.TabIndex = 22
        Me.GroupBox16.Text = ""
        '
        'L_YAORT
        '
        Me.L_YAORT.Location = New System.Drawing.Point(6, 24)
        Me.L_YAORT.Size = New System.Drawing.Size(260, 13)
        Me.L_YAORT.AutoSize = True
        Me.L_YAORT.Name = "L_YAORT"
        Me.L_YAORT.TabIndex = 0
        Me.L_YAORT.Text = "Yürüyen Ortalama"
        '
        'L_FIFO
        '
        Me.L_FIFO.Location = New System.Drawing.Point(276, 24)
        Me.L_FIFO.Size = New System.Drawing.Size(260, 13)
        Me.L_FIFO.AutoSize = True
        Me.L_FIFO.Name = "L_FIFO"
        Me.L_FIFO.TabIndex = 1
        Me.L_FIFO.Text = "Fifo"
        '
        'L_LIFO
        '
        Me.L_LIFO.Location = New System.Drawing.Point(546, 24)
        Me.L_LIFO.Size = New System.Drawing.Size(260, 13)
        Me.L_LIFO.AutoSize = True
        Me.L_LIFO.Name = "L_LIFO"
        Me.L_LIFO.TabIndex = 2
        Me.L_LIFO.Text = "Lifo"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 49)
        Me.Label9.Size = New System.Drawing.Size(260, 13)
        Me.Label9.AutoSize = True
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 3
        Me.Label9.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(276, 49)
        Me.Label15.Size = New System.Drawing.Size(260, 13)
        Me.Label15.AutoSize = True
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 4
        Me.Label15.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(546, 49)
        Me.Label7.Size = New System.Drawing.Size(260, 13)
        Me.Label7.AutoSize = True
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 5
        Me.Label7.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 74)
        Me.Label8.Size = New System.Drawing.Size(260, 13)
        Me.Label8.AutoSize = True
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 7
        Me.Label8.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(276, 74)
        Me.Label6.Size = New System.Drawing.Size(260, 13)
        Me.Label6.AutoSize = True
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 8
        Me.Label6.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(546, 74)
        Me.Label5.Size = New System.Drawing.Size(102, 13)
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 9
        Me.Label5.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 99)
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 13
        Me.Label3.Text = ""
        '
        'Tmetin2
        '
        Me.Tmetin2.Location = New System.Drawing.Point(651, 70)
        Me.Tmetin2.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin2.BackColor = System.Drawing.Color.White
        Me.Tmetin2.Name = "Tmetin2"
        Me.Tmetin2.TabIndex = 6
        '
        'Tmetin1
        '
        Me.Tmetin1.Location = New System.Drawing.Point(111, 95)
        Me.Tmetin1.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin1.BackColor = System.Drawing.Color.White
        Me.Tmetin1.Name = "Tmetin1"
        Me.Tmetin1.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(276, 99)
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 14
        Me.Label2.Text = ""
        '
        'ComboBox25
        '
        Me.ComboBox25.Location = New System.Drawing.Point(381, 95)
        Me.ComboBox25.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox25.Name = "ComboBox25"
        Me.ComboBox25.TabIndex = 11
        '
        'ComboBox24
        '
        Me.ComboBox24.Location = New System.Drawing.Point(651, 95)
        Me.ComboBox24.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 124)
        Me.Label4.Size = New System.Drawing.Size(102, 13)
        Me.Label4.AutoSize = True
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 16
        Me.Label4.Text = ""
        '
        'TextBox59
        '
        Me.TextBox59.Location = New System.Drawing.Point(111, 120)
        Me.TextBox59.Size = New System.Drawing.Size(155, 21)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.TabIndex = 15
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(276, 124)
        Me.Label11.Size = New System.Drawing.Size(260, 13)
        Me.Label11.AutoSize = True
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 17
        Me.Label11.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(6, 46)
        Me.Label18.Size = New System.Drawing.Size(102, 13)
        Me.Label18.AutoSize = True
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 8
        Me.Label18.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(276, 46)
        Me.Label23.Size = New System.Drawing.Size(102, 13)
        Me.Label23.AutoSize = True
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 9
        Me.Label23.Text = ""
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(546, 46)
        Me.Label25.Size = New System.Drawing.Size(102, 13)
        Me.Label25.AutoSize = True
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 10
        Me.Label25.Text = ""
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(6, 6)
        Me.Button11.Size = New System.Drawing.Size(100, 30)
        Me.Button11.Name = "Button11"
        Me.Button11.TabIndex = 0
        Me.Button11.Text = "..."
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(112, 6)
        Me.Button18.Size = New System.Drawing.Size(100, 30)
        Me.Button18.Name = "Button18"
        Me.Button18.TabIndex = 1
        Me.Button18.Text = "..."
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(6, 71)
        Me.Label26.Size = New System.Drawing.Size(102, 13)
        Me.Label26.AutoSize = True
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 14
        Me.Label26.Text = ""
        '
        'Tsayi8
        '
        Me.Tsayi8.Location = New System.Drawing.Point(111, 42)
        Me.Tsayi8.Size = New System.Drawing.Size(155, 21)
        Me.Tsayi8.BackColor = System.Drawing.Color.White
        Me.Tsayi8.Name = "Tsayi8"
        Me.Tsayi8.TabIndex = 5
        '
        'Tsayi7
        '
        Me.Tsayi7.Location = New System.Drawing.Point(381, 42)
        Me.Tsayi7.Size = New System.Drawing.Size(155, 21)
        Me.Tsayi7.BackColor = System.Drawing.Color.White
        Me.Tsayi7.Name = "Tsayi7"
        Me.Tsayi7.TabIndex = 6
        '
        'Tsayi6
        '
        Me.Tsayi6.Location = New System.Drawing.Point(651, 42)
        Me.Tsayi6.Size = New System.Drawing.Size(155, 21)
        Me.Tsayi6.BackColor = System.Drawing.Color.White
        Me.Tsayi6.Name = "Tsayi6"
        Me.Tsayi6.TabIndex = 7
        '
        'Tsayi5
        '
        Me.Tsayi5.Location = New System.Drawing.Point(111, 67)
        Me.Tsayi5.Size = New System.Drawing.Size(155, 21)
        Me.Tsayi5.BackColor = System.Drawing.Color.White
        Me.Tsayi5.Name = "Tsayi5"
        Me.Tsayi5.TabIndex = 11
        '
        'Tsayi4
        '
        Me.Tsayi4.Location = New System.Drawing.Point(381, 67)
        Me.Tsayi4.Size = New System.Drawing.Size(155, 21)
        Me.Tsayi4.BackColor = System.Drawing.Color.White
        Me.Tsayi4.Name = "Tsayi4"
        Me.Tsayi4.TabIndex = 12
        '
        'Tsayi3
        '
        Me.Tsayi3.Location = New System.Drawing.Point(651, 67)
        Me.Tsayi3.Size = New System.Drawing.Size(155, 21)
        Me.Tsayi3.BackColor = System.Drawing.Color.White
        Me.Tsayi3.Name = "Tsayi3"
        Me.Tsayi3.TabIndex = 13
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(6, 96)
        Me.Label50.Size = New System.Drawing.Size(260, 13)
        Me.Label50.AutoSize = True
        Me.Label50.Name = "Label50"
        Me.Label50.TabIndex = 15
        Me.Label50.Text = ""
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(276, 96)
        Me.Label49.Size = New System.Drawing.Size(260, 13)
        Me.Label49.AutoSize = True
        Me.Label49.Name = "Label49"
        Me.Label49.TabIndex = 16
        Me.Label49.Text = ""
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(546, 96)
        Me.Label47.Size = New System.Drawing.Size(260, 13)
        Me.Label47.AutoSize = True
        Me.Label47.Name = "Label47"
        Me.Label47.TabIndex = 17
        Me.Label47.Text = ""
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(6, 121)
        Me.Label46.Size = New System.Drawing.Size(260, 13)
        Me.Label46.AutoSize = True
        Me.Label46.Name = "Label46"
        Me.Label46.TabIndex = 19
        Me.Label46.Text = ""
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(276, 121)
        Me.Label43.Size = New System.Drawing.Size(260, 13)
        Me.Label43.AutoSize = True
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 20
        Me.Label43.Text = ""
        '
        'Button65
        '
        Me.Button65.Location = New System.Drawing.Point(218, 6)
        Me.Button65.Size = New System.Drawing.Size(100, 30)
        Me.Button65.Name = "Button65"
        Me.Button65.TabIndex = 2
        Me.Button65.Text = "..."
        '
        'Button64
        '
        Me.Button64.Location = New System.Drawing.Point(324, 6)
        Me.Button64.Size = New System.Drawing.Size(100, 30)
        Me.Button64.Name = "Button64"
        Me.Button64.TabIndex = 3
        Me.Button64.Text = "..."
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(430, 6)
        Me.Button27.Size = New System.Drawing.Size(100, 30)
        Me.Button27.Name = "Button27"
        Me.Button27.TabIndex = 4
        Me.Button27.Text = "..."
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(546, 117)
        Me.CheckBox3.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.TabIndex = 18
        Me.CheckBox3.Text = ""
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(6, 6)
        Me.Button28.Size = New System.Drawing.Size(100, 30)
        Me.Button28.Name = "Button28"
        Me.Button28.TabIndex = 0
        Me.Button28.Text = "..."
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(112, 6)
        Me.Button29.Size = New System.Drawing.Size(100, 30)
        Me.Button29.Name = "Button29"
        Me.Button29.TabIndex = 1
        Me.Button29.Text = "..."
        '
        'CheckBox_Int_Aktif
        '
        Me.CheckBox_Int_Aktif.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox_Int_Aktif.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox_Int_Aktif.Name = "CheckBox_Int_Aktif"
        Me.CheckBox_Int_Aktif.TabIndex = 7
        Me.CheckBox_Int_Aktif.Text = "Checkbox İnternet Aktif"
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(6, 96)
        Me.PictureBox4.Size = New System.Drawing.Size(120, 100)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabIndex = 13
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(6, 202)
        Me.PictureBox3.Size = New System.Drawing.Size(120, 100)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabIndex = 15
        '
        'EKKON
        '
        Me.EKKON.Location = New System.Drawing.Point(276, 46)
        Me.EKKON.Size = New System.Drawing.Size(260, 13)
        Me.EKKON.AutoSize = True
        Me.EKKON.Name = "EKKON"
        Me.EKKON.TabIndex = 8
        Me.EKKON.Text = ""
        '
        'ERESIM
        '
        Me.ERESIM.Location = New System.Drawing.Point(546, 46)
        Me.ERESIM.Size = New System.Drawing.Size(260, 13)
        Me.ERESIM.AutoSize = True
        Me.ERESIM.Name = "ERESIM"
        Me.ERESIM.TabIndex = 9
        Me.ERESIM.Text = ""
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(6, 67)
        Me.CheckBox5.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.TabIndex = 10
        Me.CheckBox5.Text = ""
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(218, 6)
        Me.Button37.Size = New System.Drawing.Size(100, 30)
        Me.Button37.Name = "Button37"
        Me.Button37.TabIndex = 2
        Me.Button37.Text = "..."
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.CheckBox7)
        Me.GroupBox17.Controls.Add(Me.CheckBox6)
        Me.GroupBox17.Controls.Add(Me.CheckBox8)
        Me.GroupBox17.Controls.Add(Me.CheckBox9)
        Me.GroupBox17.Controls.Add(Me.CheckBox10)
        Me.GroupBox17.Controls.Add(Me.CheckBox11)
        Me.GroupBox17.Controls.Add(Me.Button38)
        Me.GroupBox17.Controls.Add(Me.Button39)
        Me.GroupBox17.Controls.Add(Me.ComboBox26)
        Me.GroupBox17.Controls.Add(Me.Label52)
        Me.GroupBox17.Controls.Add(Me.ComboBox27)
        Me.GroupBox17.Controls.Add(Me.Label53)
        Me.GroupBox17.Controls.Add(Me.Label55)
        Me.GroupBox17.Controls.Add(Me.Label54)
        Me.GroupBox17.Controls.Add(Me.Tsayi2)
        Me.GroupBox17.Controls.Add(Me.Tsayi1)
        Me.GroupBox17.Controls.Add(Me.Label57)
        Me.GroupBox17.Controls.Add(Me.Label58)
        Me.GroupBox17.Location = New System.Drawing.Point(6, 308)
        Me.GroupBox17.Size = New System.Drawing.Size(552, 241)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.TabIndex = 16
        Me.GroupBox17.Text = ""
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(6, 56)
        Me.CheckBox7.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.TabIndex = 2
        Me.CheckBox7.Text = ""
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(276, 56)
        Me.CheckBox6.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.TabIndex = 3
        Me.CheckBox6.Text = ""
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(6, 81)
        Me.CheckBox8.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.TabIndex = 4
        Me.CheckBox8.Text = ""
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(276, 81)
        Me.CheckBox9.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.TabIndex = 5
        Me.CheckBox9.Text = ""
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(6, 106)
        Me.CheckBox10.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.TabIndex = 6
        Me.CheckBox10.Text = ""
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(276, 106)
        Me.CheckBox11.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.TabIndex = 7
        Me.CheckBox11.Text = ""
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(6, 20)
        Me.Button38.Size = New System.Drawing.Size(100, 30)
        Me.Button38.Name = "Button38"
        Me.Button38.TabIndex = 0
        Me.Button38.Text = "..."
        '
        'Button39
        '
        Me.Button39.Location = New System.Drawing.Point(112, 20)
        Me.Button39.Size = New System.Drawing.Size(100, 30)
        Me.Button39.Name = "Button39"
        Me.Button39.TabIndex = 1
        Me.Button39.Text = "..."
        '
        'ComboBox26
        '
        Me.ComboBox26.Location = New System.Drawing.Point(111, 131)
        Me.ComboBox26.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox26.Name = "ComboBox26"
        Me.ComboBox26.TabIndex = 8
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(276, 135)
        Me.Label52.Size = New System.Drawing.Size(102, 13)
        Me.Label52.AutoSize = True
        Me.Label52.Name = "Label52"
        Me.Label52.TabIndex = 10
        Me.Label52.Text = ""
        '
        'ComboBox27
        '
        Me.ComboBox27.Location = New System.Drawing.Point(381, 131)
        Me.ComboBox27.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox27.Name = "ComboBox27"
        Me.ComboBox27.TabIndex = 9
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(6, 160)
        Me.Label53.Size = New System.Drawing.Size(260, 13)
        Me.Label53.AutoSize = True
        Me.Label53.Name = "Label53"
        Me.Label53.TabIndex = 12
        Me.Label53.Text = ""
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(276, 160)
        Me.Label55.Size = New System.Drawing.Size(102, 13)
        Me.Label55.AutoSize = True
        Me.Label55.Name = "Label55"
        Me.Label55.TabIndex = 13
        Me.Label55.Text = ""
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(6, 185)
        Me.Label54.Size = New System.Drawing.Size(102, 13)
        Me.Label54.AutoSize = True
        Me.Label54.Name = "Label54"
        Me.Label54.TabIndex = 15
        Me.Label54.Text = ""
        '
        'Tsayi2
        '
        Me.Tsayi2.Location = New System.Drawing.Point(381, 156)
        Me.Tsayi2.Size = New System.Drawing.Size(155, 21)
        Me.Tsayi2.BackColor = System.Drawing.Color.White
        Me.Tsayi2.Name = "Tsayi2"
        Me.Tsayi2.TabIndex = 11
        '
        'Tsayi1
        '
        Me.Tsayi1.Location = New System.Drawing.Point(111, 181)
        Me.Tsayi1.Size = New System.Drawing.Size(155, 21)
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        Me.Tsayi1.Name = "Tsayi1"
        Me.Tsayi1.TabIndex = 14
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(276, 185)
        Me.Label57.Size = New System.Drawing.Size(260, 13)
        Me.Label57.AutoSize = True
        Me.Label57.Name = "Label57"
        Me.Label57.TabIndex = 16
        Me.Label57.Text = ""
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(6, 210)
        Me.Label58.Size = New System.Drawing.Size(260, 13)
        Me.Label58.AutoSize = True
        Me.Label58.Name = "Label58"
        Me.Label58.TabIndex = 17
        Me.Label58.Text = ""
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(324, 6)
        Me.SimpleButton1.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.TabIndex = 3
        Me.SimpleButton1.Text = "..."
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(430, 6)
        Me.SimpleButton2.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.TabIndex = 4
        Me.SimpleButton2.Text = "..."
        '
        'DG3
        '
        Me.DG3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG3.Location = New System.Drawing.Point(564, 96)
        Me.DG3.Size = New System.Drawing.Size(422, 434)
        Me.DG3.BackColor = System.Drawing.Color.White
        Me.DG3.Name = "DG3"
        Me.DG3.TabIndex = 14
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(276, 71)
        Me.Label83.Size = New System.Drawing.Size(102, 13)
        Me.Label83.AutoSize = True
        Me.Label83.Name = "Label83"
        Me.Label83.TabIndex = 12
        Me.Label83.Text = ""
        '
        'DGV2
        '
        Me.DGV2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV2.Location = New System.Drawing.Point(0, 0)
        Me.DGV2.Size = New System.Drawing.Size(984, 510)
        Me.DGV2.BackColor = System.Drawing.Color.White
        Me.DGV2.Name = "DGV2"
        Me.DGV2.TabIndex = 0
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(536, 6)
        Me.SimpleButton3.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.TabIndex = 5
        Me.SimpleButton3.Text = "..."
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(642, 6)
        Me.SimpleButton4.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.TabIndex = 6
        Me.SimpleButton4.Text = "..."
        '
        'B_BOYGRUP
        '
        Me.B_BOYGRUP.Location = New System.Drawing.Point(381, 67)
        Me.B_BOYGRUP.Size = New System.Drawing.Size(155, 21)
        Me.B_BOYGRUP.Name = "B_BOYGRUP"
        Me.B_BOYGRUP.TabIndex = 11
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(6, 46)
        Me.Label59.Size = New System.Drawing.Size(260, 13)
        Me.Label59.AutoSize = True
        Me.Label59.Name = "Label59"
        Me.Label59.TabIndex = 3
        Me.Label59.Text = ""
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(276, 42)
        Me.CheckBox12.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.TabIndex = 1
        Me.CheckBox12.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(546, 46)
        Me.Label17.Size = New System.Drawing.Size(102, 13)
        Me.Label17.AutoSize = True
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 4
        Me.Label17.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 71)
        Me.Label12.Size = New System.Drawing.Size(102, 13)
        Me.Label12.AutoSize = True
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 8
        Me.Label12.Text = ""
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Location = New System.Drawing.Point(6, 6)
        Me.SimpleButton5.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.TabIndex = 0
        Me.SimpleButton5.Text = "..."
        '
        'TextBox77
        '
        Me.TextBox77.Location = New System.Drawing.Point(651, 42)
        Me.TextBox77.Size = New System.Drawing.Size(155, 21)
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.TabIndex = 2
        '
        'Tsayi10
        '
        Me.Tsayi10.Location = New System.Drawing.Point(111, 67)
        Me.Tsayi10.Size = New System.Drawing.Size(155, 21)
        Me.Tsayi10.BackColor = System.Drawing.Color.White
        Me.Tsayi10.Name = "Tsayi10"
        Me.Tsayi10.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(276, 71)
        Me.Label19.Size = New System.Drawing.Size(102, 13)
        Me.Label19.AutoSize = True
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 9
        Me.Label19.Text = ""
        '
        'Tsayi9
        '
        Me.Tsayi9.Location = New System.Drawing.Point(381, 67)
        Me.Tsayi9.Size = New System.Drawing.Size(155, 21)
        Me.Tsayi9.BackColor = System.Drawing.Color.White
        Me.Tsayi9.Name = "Tsayi9"
        Me.Tsayi9.TabIndex = 6
        '
        'CheckBox15
        '
        Me.CheckBox15.Location = New System.Drawing.Point(546, 67)
        Me.CheckBox15.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.TabIndex = 7
        Me.CheckBox15.Text = ""
        '
        'CheckBox14
        '
        Me.CheckBox14.Location = New System.Drawing.Point(6, 92)
        Me.CheckBox14.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.TabIndex = 10
        Me.CheckBox14.Text = ""
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(276, 92)
        Me.CheckBox13.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.TabIndex = 11
        Me.CheckBox13.Text = ""
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label62)
        Me.Panel5.Controls.Add(Me.Label61)
        Me.Panel5.Controls.Add(Me.Label60)
        Me.Panel5.Controls.Add(Me.SimpleButton6)
        Me.Panel5.Controls.Add(Me.XGrid1)
        Me.Panel5.Location = New System.Drawing.Point(6, 121)
        Me.Panel5.Size = New System.Drawing.Size(282, 313)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Enabled = False
        Me.Panel5.TabIndex = 12
        Me.Panel5.Text = ""
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(6, 46)
        Me.Label62.Size = New System.Drawing.Size(260, 13)
        Me.Label62.AutoSize = True
        Me.Label62.Name = "Label62"
        Me.Label62.TabIndex = 1
        Me.Label62.Text = ""
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(6, 71)
        Me.Label61.Size = New System.Drawing.Size(260, 13)
        Me.Label61.AutoSize = True
        Me.Label61.Name = "Label61"
        Me.Label61.TabIndex = 2
        Me.Label61.Text = ""
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(6, 96)
        Me.Label60.Size = New System.Drawing.Size(260, 13)
        Me.Label60.AutoSize = True
        Me.Label60.Name = "Label60"
        Me.Label60.TabIndex = 3
        Me.Label60.Text = ""
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Location = New System.Drawing.Point(6, 6)
        Me.SimpleButton6.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.TabIndex = 0
        Me.SimpleButton6.Text = "..."
        '
        'XGrid1
        '
        Me.XGrid1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid1.Location = New System.Drawing.Point(6, 121)
        Me.XGrid1.Size = New System.Drawing.Size(270, 180)
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.TabIndex = 4
        '
        'Panel6
        '
        Me.Panel6.Location = New System.Drawing.Point(294, 121)
        Me.Panel6.Size = New System.Drawing.Size(10, 4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.TabIndex = 13
        Me.Panel6.Text = ""
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label71)
        Me.GroupBox19.Controls.Add(Me.Label70)
        Me.GroupBox19.Controls.Add(Me.SimpleButton9)
        Me.GroupBox19.Controls.Add(Me.Label69)
        Me.GroupBox19.Location = New System.Drawing.Point(310, 121)
        Me.GroupBox19.Size = New System.Drawing.Size(282, 141)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.TabIndex = 14
        Me.GroupBox19.Text = ""
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(6, 60)
        Me.Label71.Size = New System.Drawing.Size(260, 13)
        Me.Label71.AutoSize = True
        Me.Label71.Name = "Label71"
        Me.Label71.TabIndex = 1
        Me.Label71.Text = ""
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(6, 85)
        Me.Label70.Size = New System.Drawing.Size(260, 13)
        Me.Label70.AutoSize = True
        Me.Label70.Name = "Label70"
        Me.Label70.TabIndex = 2
        Me.Label70.Text = ""
        '
        'SimpleButton9
        '
        Me.SimpleButton9.Location = New System.Drawing.Point(6, 20)
        Me.SimpleButton9.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.TabIndex = 0
        Me.SimpleButton9.Text = "..."
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(6, 110)
        Me.Label69.Size = New System.Drawing.Size(260, 13)
        Me.Label69.AutoSize = True
        Me.Label69.Name = "Label69"
        Me.Label69.TabIndex = 3
        Me.Label69.Text = ""
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label66)
        Me.GroupBox18.Controls.Add(Me.Label67)
        Me.GroupBox18.Controls.Add(Me.Label68)
        Me.GroupBox18.Controls.Add(Me.SimpleButton8)
        Me.GroupBox18.Controls.Add(Me.SimpleButton7)
        Me.GroupBox18.Controls.Add(Me.Label77)
        Me.GroupBox18.Controls.Add(Me.Label75)
        Me.GroupBox18.Controls.Add(Me.Label73)
        Me.GroupBox18.Controls.Add(Me.Label76)
        Me.GroupBox18.Controls.Add(Me.Label74)
        Me.GroupBox18.Controls.Add(Me.Label72)
        Me.GroupBox18.Controls.Add(Me.SimpleButton10)
        Me.GroupBox18.Controls.Add(Me.Label80)
        Me.GroupBox18.Controls.Add(Me.Label79)
        Me.GroupBox18.Controls.Add(Me.Label84)
        Me.GroupBox18.Location = New System.Drawing.Point(6, 440)
        Me.GroupBox18.Size = New System.Drawing.Size(552, 216)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.TabIndex = 15
        Me.GroupBox18.Text = ""
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(6, 60)
        Me.Label66.Size = New System.Drawing.Size(260, 13)
        Me.Label66.AutoSize = True
        Me.Label66.Name = "Label66"
        Me.Label66.TabIndex = 3
        Me.Label66.Text = ""
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(276, 60)
        Me.Label67.Size = New System.Drawing.Size(260, 13)
        Me.Label67.AutoSize = True
        Me.Label67.Name = "Label67"
        Me.Label67.TabIndex = 4
        Me.Label67.Text = ""
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(6, 85)
        Me.Label68.Size = New System.Drawing.Size(260, 13)
        Me.Label68.AutoSize = True
        Me.Label68.Name = "Label68"
        Me.Label68.TabIndex = 5
        Me.Label68.Text = ""
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Location = New System.Drawing.Point(6, 20)
        Me.SimpleButton8.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.TabIndex = 0
        Me.SimpleButton8.Text = "Beden Tanımları"
        Me.SimpleButton8.Enabled = False
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Location = New System.Drawing.Point(112, 20)
        Me.SimpleButton7.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.TabIndex = 1
        Me.SimpleButton7.Text = "Kavala Tanımları"
        Me.SimpleButton7.Enabled = False
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(276, 85)
        Me.Label77.Size = New System.Drawing.Size(260, 13)
        Me.Label77.AutoSize = True
        Me.Label77.Name = "Label77"
        Me.Label77.TabIndex = 6
        Me.Label77.Text = ""
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(6, 110)
        Me.Label75.Size = New System.Drawing.Size(260, 13)
        Me.Label75.AutoSize = True
        Me.Label75.Name = "Label75"
        Me.Label75.TabIndex = 7
        Me.Label75.Text = ""
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(276, 110)
        Me.Label73.Size = New System.Drawing.Size(260, 13)
        Me.Label73.AutoSize = True
        Me.Label73.Name = "Label73"
        Me.Label73.TabIndex = 8
        Me.Label73.Text = ""
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(6, 135)
        Me.Label76.Size = New System.Drawing.Size(260, 13)
        Me.Label76.AutoSize = True
        Me.Label76.Name = "Label76"
        Me.Label76.TabIndex = 9
        Me.Label76.Text = ""
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(276, 135)
        Me.Label74.Size = New System.Drawing.Size(260, 13)
        Me.Label74.AutoSize = True
        Me.Label74.Name = "Label74"
        Me.Label74.TabIndex = 10
        Me.Label74.Text = ""
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(6, 160)
        Me.Label72.Size = New System.Drawing.Size(260, 13)
        Me.Label72.AutoSize = True
        Me.Label72.Name = "Label72"
        Me.Label72.TabIndex = 11
        Me.Label72.Text = ""
        '
        'SimpleButton10
        '
        Me.SimpleButton10.Location = New System.Drawing.Point(218, 20)
        Me.SimpleButton10.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.TabIndex = 2
        Me.SimpleButton10.Text = "..."
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(276, 160)
        Me.Label80.Size = New System.Drawing.Size(260, 13)
        Me.Label80.AutoSize = True
        Me.Label80.Name = "Label80"
        Me.Label80.TabIndex = 12
        Me.Label80.Text = ""
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(6, 185)
        Me.Label79.Size = New System.Drawing.Size(260, 13)
        Me.Label79.AutoSize = True
        Me.Label79.Name = "Label79"
        Me.Label79.TabIndex = 13
        Me.Label79.Text = ""
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(276, 185)
        Me.Label84.Size = New System.Drawing.Size(260, 13)
        Me.Label84.AutoSize = True
        Me.Label84.Name = "Label84"
        Me.Label84.TabIndex = 14
        Me.Label84.Text = ""
        '
        'Panel7
        '
        Me.Panel7.Location = New System.Drawing.Point(564, 440)
        Me.Panel7.Size = New System.Drawing.Size(10, 4)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.TabIndex = 16
        Me.Panel7.Text = ""
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label85)
        Me.Panel8.Controls.Add(Me.SimpleButton12)
        Me.Panel8.Controls.Add(Me.SimpleButton11)
        Me.Panel8.Controls.Add(Me.Label90)
        Me.Panel8.Controls.Add(Me.Label89)
        Me.Panel8.Controls.Add(Me.Label88)
        Me.Panel8.Controls.Add(Me.Label87)
        Me.Panel8.Controls.Add(Me.Label86)
        Me.Panel8.Controls.Add(Me.CheckBox16)
        Me.Panel8.Controls.Add(Me.SimpleButton13)
        Me.Panel8.Controls.Add(Me.XGrid3)
        Me.Panel8.Controls.Add(Me.SimpleButton14)
        Me.Panel8.Controls.Add(Me.Tmetin12)
        Me.Panel8.Controls.Add(Me.Tmetin11)
        Me.Panel8.Controls.Add(Me.Tmetin10)
        Me.Panel8.Controls.Add(Me.Tmetin9)
        Me.Panel8.Controls.Add(Me.Tmetin8)
        Me.Panel8.Controls.Add(Me.Tmetin7)
        Me.Panel8.Location = New System.Drawing.Point(6, 260)
        Me.Panel8.Size = New System.Drawing.Size(822, 363)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.TabIndex = 35
        Me.Panel8.Text = ""
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(6, 46)
        Me.Label85.Size = New System.Drawing.Size(260, 13)
        Me.Label85.AutoSize = True
        Me.Label85.Name = "Label85"
        Me.Label85.TabIndex = 4
        Me.Label85.Text = ""
        '
        'SimpleButton12
        '
        Me.SimpleButton12.Location = New System.Drawing.Point(6, 6)
        Me.SimpleButton12.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton12.Name = "SimpleButton12"
        Me.SimpleButton12.TabIndex = 0
        Me.SimpleButton12.Text = "..."
        '
        'SimpleButton11
        '
        Me.SimpleButton11.Location = New System.Drawing.Point(112, 6)
        Me.SimpleButton11.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton11.Name = "SimpleButton11"
        Me.SimpleButton11.TabIndex = 1
        Me.SimpleButton11.Text = "..."
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(276, 46)
        Me.Label90.Size = New System.Drawing.Size(260, 13)
        Me.Label90.AutoSize = True
        Me.Label90.Name = "Label90"
        Me.Label90.TabIndex = 5
        Me.Label90.Text = ""
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(546, 46)
        Me.Label89.Size = New System.Drawing.Size(260, 13)
        Me.Label89.AutoSize = True
        Me.Label89.Name = "Label89"
        Me.Label89.TabIndex = 6
        Me.Label89.Text = ""
        '
        'Label88
        '
        Me.Label88.Location = New System.Drawing.Point(6, 71)
        Me.Label88.Size = New System.Drawing.Size(260, 13)
        Me.Label88.AutoSize = True
        Me.Label88.Name = "Label88"
        Me.Label88.TabIndex = 7
        Me.Label88.Text = ""
        '
        'Label87
        '
        Me.Label87.Location = New System.Drawing.Point(276, 71)
        Me.Label87.Size = New System.Drawing.Size(260, 13)
        Me.Label87.AutoSize = True
        Me.Label87.Name = "Label87"
        Me.Label87.TabIndex = 8
        Me.Label87.Text = ""
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(546, 71)
        Me.Label86.Size = New System.Drawing.Size(260, 13)
        Me.Label86.AutoSize = True
        Me.Label86.Name = "Label86"
        Me.Label86.TabIndex = 9
        Me.Label86.Text = ""
        '
        'CheckBox16
        '
        Me.CheckBox16.Location = New System.Drawing.Point(6, 92)
        Me.CheckBox16.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.TabIndex = 10
        Me.CheckBox16.Text = ""
        '
        'XGrid2
        '
        Me.XGrid2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid2.Location = New System.Drawing.Point(0, 0)
        Me.XGrid2.Size = New System.Drawing.Size(984, 510)
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.TabIndex = 0
        '
        'SimpleButton13
        '
        Me.SimpleButton13.Location = New System.Drawing.Point(218, 6)
        Me.SimpleButton13.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton13.Name = "SimpleButton13"
        Me.SimpleButton13.TabIndex = 2
        Me.SimpleButton13.Text = "..."
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage15)
        Me.TabControl3.Controls.Add(Me.TabPage16)
        Me.TabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl3.Location = New System.Drawing.Point(0, 0)
        Me.TabControl3.Size = New System.Drawing.Size(992, 536)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.TabIndex = 0
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.DGV2)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Size = New System.Drawing.Size(984, 510)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Text = "Stok Hareketleri"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.XGrid2)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Size = New System.Drawing.Size(984, 510)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Text = "Belge Hareketleri"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'XGrid3
        '
        Me.XGrid3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid3.Location = New System.Drawing.Point(6, 171)
        Me.XGrid3.Size = New System.Drawing.Size(810, 180)
        Me.XGrid3.BackColor = System.Drawing.Color.White
        Me.XGrid3.Name = "XGrid3"
        Me.XGrid3.TabIndex = 17
        '
        'SimpleButton14
        '
        Me.SimpleButton14.Location = New System.Drawing.Point(324, 6)
        Me.SimpleButton14.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton14.Name = "SimpleButton14"
        Me.SimpleButton14.TabIndex = 3
        Me.SimpleButton14.Text = "..."
        '
        'Tmetin12
        '
        Me.Tmetin12.Location = New System.Drawing.Point(381, 92)
        Me.Tmetin12.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin12.BackColor = System.Drawing.Color.White
        Me.Tmetin12.Name = "Tmetin12"
        Me.Tmetin12.TabIndex = 11
        '
        'Tmetin11
        '
        Me.Tmetin11.Location = New System.Drawing.Point(651, 92)
        Me.Tmetin11.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin11.BackColor = System.Drawing.Color.White
        Me.Tmetin11.Name = "Tmetin11"
        Me.Tmetin11.TabIndex = 12
        '
        'Tmetin10
        '
        Me.Tmetin10.Location = New System.Drawing.Point(111, 117)
        Me.Tmetin10.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin10.BackColor = System.Drawing.Color.White
        Me.Tmetin10.Name = "Tmetin10"
        Me.Tmetin10.TabIndex = 13
        '
        'Tmetin9
        '
        Me.Tmetin9.Location = New System.Drawing.Point(381, 117)
        Me.Tmetin9.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin9.BackColor = System.Drawing.Color.White
        Me.Tmetin9.Name = "Tmetin9"
        Me.Tmetin9.TabIndex = 14
        '
        'Tmetin8
        '
        Me.Tmetin8.Location = New System.Drawing.Point(651, 117)
        Me.Tmetin8.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin8.BackColor = System.Drawing.Color.White
        Me.Tmetin8.Name = "Tmetin8"
        Me.Tmetin8.TabIndex = 15
        '
        'Tmetin7
        '
        Me.Tmetin7.Location = New System.Drawing.Point(111, 142)
        Me.Tmetin7.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin7.BackColor = System.Drawing.Color.White
        Me.Tmetin7.Name = "Tmetin7"
        Me.Tmetin7.TabIndex = 16
        '
        'Tmetin6
        '
        Me.Tmetin6.Location = New System.Drawing.Point(111, 6)
        Me.Tmetin6.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin6.BackColor = System.Drawing.Color.White
        Me.Tmetin6.Name = "Tmetin6"
        Me.Tmetin6.TabIndex = 0
        '
        'Tmetin5
        '
        Me.Tmetin5.Location = New System.Drawing.Point(381, 6)
        Me.Tmetin5.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin5.BackColor = System.Drawing.Color.White
        Me.Tmetin5.Name = "Tmetin5"
        Me.Tmetin5.TabIndex = 1
        '
        'Tmetin4
        '
        Me.Tmetin4.Location = New System.Drawing.Point(651, 6)
        Me.Tmetin4.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin4.BackColor = System.Drawing.Color.White
        Me.Tmetin4.Name = "Tmetin4"
        Me.Tmetin4.TabIndex = 2
        '
        'Tmetin3
        '
        Me.Tmetin3.Location = New System.Drawing.Point(111, 31)
        Me.Tmetin3.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin3.BackColor = System.Drawing.Color.White
        Me.Tmetin3.Name = "Tmetin3"
        Me.Tmetin3.TabIndex = 3
        '
        'Label97
        '
        Me.Label97.Location = New System.Drawing.Point(276, 35)
        Me.Label97.Size = New System.Drawing.Size(260, 13)
        Me.Label97.AutoSize = True
        Me.Label97.Name = "Label97"
        Me.Label97.TabIndex = 4
        Me.Label97.Text = ""
        '
        'Label98
        '
        Me.Label98.Location = New System.Drawing.Point(546, 35)
        Me.Label98.Size = New System.Drawing.Size(260, 13)
        Me.Label98.AutoSize = True
        Me.Label98.Name = "Label98"
        Me.Label98.TabIndex = 5
        Me.Label98.Text = ""
        '
        'Label99
        '
        Me.Label99.Location = New System.Drawing.Point(6, 60)
        Me.Label99.Size = New System.Drawing.Size(260, 13)
        Me.Label99.AutoSize = True
        Me.Label99.Name = "Label99"
        Me.Label99.TabIndex = 6
        Me.Label99.Text = ""
        '
        'Label100
        '
        Me.Label100.Location = New System.Drawing.Point(276, 60)
        Me.Label100.Size = New System.Drawing.Size(260, 13)
        Me.Label100.AutoSize = True
        Me.Label100.Name = "Label100"
        Me.Label100.TabIndex = 7
        Me.Label100.Text = ""
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(546, 60)
        Me.Label101.Size = New System.Drawing.Size(260, 13)
        Me.Label101.AutoSize = True
        Me.Label101.Name = "Label101"
        Me.Label101.TabIndex = 8
        Me.Label101.Text = ""
        '
        'Label96
        '
        Me.Label96.Location = New System.Drawing.Point(6, 85)
        Me.Label96.Size = New System.Drawing.Size(260, 13)
        Me.Label96.AutoSize = True
        Me.Label96.Name = "Label96"
        Me.Label96.TabIndex = 9
        Me.Label96.Text = ""
        '
        'Label95
        '
        Me.Label95.Location = New System.Drawing.Point(276, 85)
        Me.Label95.Size = New System.Drawing.Size(260, 13)
        Me.Label95.AutoSize = True
        Me.Label95.Name = "Label95"
        Me.Label95.TabIndex = 10
        Me.Label95.Text = ""
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(546, 85)
        Me.Label92.Size = New System.Drawing.Size(260, 13)
        Me.Label92.AutoSize = True
        Me.Label92.Name = "Label92"
        Me.Label92.TabIndex = 11
        Me.Label92.Text = ""
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(6, 110)
        Me.Label91.Size = New System.Drawing.Size(260, 13)
        Me.Label91.AutoSize = True
        Me.Label91.Name = "Label91"
        Me.Label91.TabIndex = 12
        Me.Label91.Text = ""
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(276, 110)
        Me.Label63.Size = New System.Drawing.Size(260, 13)
        Me.Label63.AutoSize = True
        Me.Label63.Name = "Label63"
        Me.Label63.TabIndex = 13
        Me.Label63.Text = ""
        '
        'Label109
        '
        Me.Label109.Location = New System.Drawing.Point(546, 110)
        Me.Label109.Size = New System.Drawing.Size(260, 13)
        Me.Label109.AutoSize = True
        Me.Label109.Name = "Label109"
        Me.Label109.TabIndex = 14
        Me.Label109.Text = ""
        '
        'Label108
        '
        Me.Label108.Location = New System.Drawing.Point(6, 135)
        Me.Label108.Size = New System.Drawing.Size(260, 13)
        Me.Label108.AutoSize = True
        Me.Label108.Name = "Label108"
        Me.Label108.TabIndex = 16
        Me.Label108.Text = ""
        '
        'Label107
        '
        Me.Label107.Location = New System.Drawing.Point(276, 135)
        Me.Label107.Size = New System.Drawing.Size(260, 13)
        Me.Label107.AutoSize = True
        Me.Label107.Name = "Label107"
        Me.Label107.TabIndex = 17
        Me.Label107.Text = ""
        '
        'Label106
        '
        Me.Label106.Location = New System.Drawing.Point(546, 135)
        Me.Label106.Size = New System.Drawing.Size(102, 13)
        Me.Label106.AutoSize = True
        Me.Label106.Name = "Label106"
        Me.Label106.TabIndex = 18
        Me.Label106.Text = ""
        '
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(6, 160)
        Me.Label105.Size = New System.Drawing.Size(102, 13)
        Me.Label105.AutoSize = True
        Me.Label105.Name = "Label105"
        Me.Label105.TabIndex = 22
        Me.Label105.Text = ""
        '
        'Label104
        '
        Me.Label104.Location = New System.Drawing.Point(276, 160)
        Me.Label104.Size = New System.Drawing.Size(102, 13)
        Me.Label104.AutoSize = True
        Me.Label104.Name = "Label104"
        Me.Label104.TabIndex = 23
        Me.Label104.Text = ""
        '
        'Label103
        '
        Me.Label103.Location = New System.Drawing.Point(546, 160)
        Me.Label103.Size = New System.Drawing.Size(102, 13)
        Me.Label103.AutoSize = True
        Me.Label103.Name = "Label103"
        Me.Label103.TabIndex = 24
        Me.Label103.Text = ""
        '
        'Label102
        '
        Me.Label102.Location = New System.Drawing.Point(6, 185)
        Me.Label102.Size = New System.Drawing.Size(102, 13)
        Me.Label102.AutoSize = True
        Me.Label102.Name = "Label102"
        Me.Label102.TabIndex = 27
        Me.Label102.Text = ""
        '
        'Label110
        '
        Me.Label110.Location = New System.Drawing.Point(276, 185)
        Me.Label110.Size = New System.Drawing.Size(102, 13)
        Me.Label110.AutoSize = True
        Me.Label110.Name = "Label110"
        Me.Label110.TabIndex = 28
        Me.Label110.Text = ""
        '
        'TNsayi2
        '
        Me.TNsayi2.Location = New System.Drawing.Point(651, 131)
        Me.TNsayi2.Size = New System.Drawing.Size(155, 21)
        Me.TNsayi2.BackColor = System.Drawing.Color.White
        Me.TNsayi2.Name = "TNsayi2"
        Me.TNsayi2.TabIndex = 15
        '
        'TNsayi7
        '
        Me.TNsayi7.Location = New System.Drawing.Point(111, 156)
        Me.TNsayi7.Size = New System.Drawing.Size(155, 21)
        Me.TNsayi7.BackColor = System.Drawing.Color.White
        Me.TNsayi7.Name = "TNsayi7"
        Me.TNsayi7.TabIndex = 19
        '
        'TNsayi6
        '
        Me.TNsayi6.Location = New System.Drawing.Point(381, 156)
        Me.TNsayi6.Size = New System.Drawing.Size(155, 21)
        Me.TNsayi6.BackColor = System.Drawing.Color.White
        Me.TNsayi6.Name = "TNsayi6"
        Me.TNsayi6.TabIndex = 20
        '
        'TNsayi5
        '
        Me.TNsayi5.Location = New System.Drawing.Point(651, 156)
        Me.TNsayi5.Size = New System.Drawing.Size(155, 21)
        Me.TNsayi5.BackColor = System.Drawing.Color.White
        Me.TNsayi5.Name = "TNsayi5"
        Me.TNsayi5.TabIndex = 21
        '
        'TNsayi4
        '
        Me.TNsayi4.Location = New System.Drawing.Point(111, 181)
        Me.TNsayi4.Size = New System.Drawing.Size(155, 21)
        Me.TNsayi4.BackColor = System.Drawing.Color.White
        Me.TNsayi4.Name = "TNsayi4"
        Me.TNsayi4.TabIndex = 25
        '
        'TNsayi3
        '
        Me.TNsayi3.Location = New System.Drawing.Point(381, 181)
        Me.TNsayi3.Size = New System.Drawing.Size(155, 21)
        Me.TNsayi3.BackColor = System.Drawing.Color.White
        Me.TNsayi3.Name = "TNsayi3"
        Me.TNsayi3.TabIndex = 26
        '
        'hf_6
        '
        Me.hf_6.Location = New System.Drawing.Point(546, 185)
        Me.hf_6.Size = New System.Drawing.Size(260, 13)
        Me.hf_6.AutoSize = True
        Me.hf_6.Name = "hf_6"
        Me.hf_6.TabIndex = 29
        Me.hf_6.Text = "Hf 6"
        '
        'hf_5
        '
        Me.hf_5.Location = New System.Drawing.Point(6, 210)
        Me.hf_5.Size = New System.Drawing.Size(260, 13)
        Me.hf_5.AutoSize = True
        Me.hf_5.Name = "hf_5"
        Me.hf_5.TabIndex = 30
        Me.hf_5.Text = "Hf 5"
        '
        'hf_4
        '
        Me.hf_4.Location = New System.Drawing.Point(276, 210)
        Me.hf_4.Size = New System.Drawing.Size(260, 13)
        Me.hf_4.AutoSize = True
        Me.hf_4.Name = "hf_4"
        Me.hf_4.TabIndex = 31
        Me.hf_4.Text = "Hf 4"
        '
        'hf_3
        '
        Me.hf_3.Location = New System.Drawing.Point(546, 210)
        Me.hf_3.Size = New System.Drawing.Size(260, 13)
        Me.hf_3.AutoSize = True
        Me.hf_3.Name = "hf_3"
        Me.hf_3.TabIndex = 32
        Me.hf_3.Text = "Hf 3"
        '
        'hf_2
        '
        Me.hf_2.Location = New System.Drawing.Point(6, 235)
        Me.hf_2.Size = New System.Drawing.Size(260, 13)
        Me.hf_2.AutoSize = True
        Me.hf_2.Name = "hf_2"
        Me.hf_2.TabIndex = 33
        Me.hf_2.Text = "Hf 2"
        '
        'hf_1
        '
        Me.hf_1.Location = New System.Drawing.Point(276, 235)
        Me.hf_1.Size = New System.Drawing.Size(260, 13)
        Me.hf_1.AutoSize = True
        Me.hf_1.Name = "hf_1"
        Me.hf_1.TabIndex = 34
        Me.hf_1.Text = "Hf 1"
        '
        'C_BARKOD2BRM
        '
        Me.C_BARKOD2BRM.Location = New System.Drawing.Point(111, 42)
        Me.C_BARKOD2BRM.Size = New System.Drawing.Size(155, 21)
        Me.C_BARKOD2BRM.Name = "C_BARKOD2BRM"
        Me.C_BARKOD2BRM.TabIndex = 2
        '
        'C_BARKOD1BRM
        '
        Me.C_BARKOD1BRM.Location = New System.Drawing.Point(381, 42)
        Me.C_BARKOD1BRM.Size = New System.Drawing.Size(155, 21)
        Me.C_BARKOD1BRM.Name = "C_BARKOD1BRM"
        Me.C_BARKOD1BRM.TabIndex = 3
        '
        'ComboBox28
        '
        Me.ComboBox28.Location = New System.Drawing.Point(651, 42)
        Me.ComboBox28.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox28.Name = "ComboBox28"
        Me.ComboBox28.TabIndex = 4
        '
        'PNL_YazarYayin
        '
        Me.PNL_YazarYayin.Controls.Add(Me.Label111)
        Me.PNL_YazarYayin.Controls.Add(Me.Tmetin13)
        Me.PNL_YazarYayin.Controls.Add(Me.Tmetin14)
        Me.PNL_YazarYayin.Controls.Add(Me.Tmetin15)
        Me.PNL_YazarYayin.Controls.Add(Me.Tmetin16)
        Me.PNL_YazarYayin.Controls.Add(Me.Tmetin17)
        Me.PNL_YazarYayin.Controls.Add(Me.Tmetin18)
        Me.PNL_YazarYayin.Controls.Add(Me.Tmetin19)
        Me.PNL_YazarYayin.Controls.Add(Me.Tmetin20)
        Me.PNL_YazarYayin.Controls.Add(Me.Tmetin21)
        Me.PNL_YazarYayin.Controls.Add(Me.Tmetin22)
        Me.PNL_YazarYayin.Controls.Add(Me.Label112)
        Me.PNL_YazarYayin.Controls.Add(Me.Label113)
        Me.PNL_YazarYayin.Controls.Add(Me.Label114)
        Me.PNL_YazarYayin.Controls.Add(Me.Label115)
        Me.PNL_YazarYayin.Controls.Add(Me.Label116)
        Me.PNL_YazarYayin.Controls.Add(Me.Label117)
        Me.PNL_YazarYayin.Controls.Add(Me.Label118)
        Me.PNL_YazarYayin.Location = New System.Drawing.Point(6, 146)
        Me.PNL_YazarYayin.Size = New System.Drawing.Size(822, 166)
        Me.PNL_YazarYayin.Name = "PNL_YazarYayin"
        Me.PNL_YazarYayin.TabIndex = 17
        Me.PNL_YazarYayin.Text = ""
        '
        'Label111
        '
        Me.Label111.Location = New System.Drawing.Point(6, 10)
        Me.Label111.Size = New System.Drawing.Size(102, 13)
        Me.Label111.AutoSize = True
        Me.Label111.Name = "Label111"
        Me.Label111.TabIndex = 3
        Me.Label111.Text = ""
        '
        'Tmetin13
        '
        Me.Tmetin13.Location = New System.Drawing.Point(111, 6)
        Me.Tmetin13.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin13.BackColor = System.Drawing.Color.White
        Me.Tmetin13.Name = "Tmetin13"
        Me.Tmetin13.TabIndex = 0
        '
        'Tmetin14
        '
        Me.Tmetin14.Location = New System.Drawing.Point(381, 6)
        Me.Tmetin14.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin14.BackColor = System.Drawing.Color.White
        Me.Tmetin14.Name = "Tmetin14"
        Me.Tmetin14.TabIndex = 1
        '
        'Tmetin15
        '
        Me.Tmetin15.Location = New System.Drawing.Point(651, 6)
        Me.Tmetin15.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin15.BackColor = System.Drawing.Color.White
        Me.Tmetin15.Name = "Tmetin15"
        Me.Tmetin15.TabIndex = 2
        '
        'Tmetin16
        '
        Me.Tmetin16.Location = New System.Drawing.Point(111, 31)
        Me.Tmetin16.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin16.BackColor = System.Drawing.Color.White
        Me.Tmetin16.Name = "Tmetin16"
        Me.Tmetin16.TabIndex = 4
        '
        'Tmetin17
        '
        Me.Tmetin17.Location = New System.Drawing.Point(381, 31)
        Me.Tmetin17.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin17.BackColor = System.Drawing.Color.White
        Me.Tmetin17.Name = "Tmetin17"
        Me.Tmetin17.TabIndex = 5
        '
        'Tmetin18
        '
        Me.Tmetin18.Location = New System.Drawing.Point(651, 31)
        Me.Tmetin18.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin18.BackColor = System.Drawing.Color.White
        Me.Tmetin18.Name = "Tmetin18"
        Me.Tmetin18.TabIndex = 6
        '
        'Tmetin19
        '
        Me.Tmetin19.Location = New System.Drawing.Point(111, 56)
        Me.Tmetin19.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin19.BackColor = System.Drawing.Color.White
        Me.Tmetin19.Name = "Tmetin19"
        Me.Tmetin19.TabIndex = 7
        '
        'Tmetin20
        '
        Me.Tmetin20.Location = New System.Drawing.Point(381, 56)
        Me.Tmetin20.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin20.BackColor = System.Drawing.Color.White
        Me.Tmetin20.Name = "Tmetin20"
        Me.Tmetin20.TabIndex = 8
        '
        'Tmetin21
        '
        Me.Tmetin21.Location = New System.Drawing.Point(651, 56)
        Me.Tmetin21.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin21.BackColor = System.Drawing.Color.White
        Me.Tmetin21.Name = "Tmetin21"
        Me.Tmetin21.TabIndex = 9
        '
        'Tmetin22
        '
        Me.Tmetin22.Location = New System.Drawing.Point(111, 81)
        Me.Tmetin22.Size = New System.Drawing.Size(155, 21)
        Me.Tmetin22.BackColor = System.Drawing.Color.White
        Me.Tmetin22.Name = "Tmetin22"
        Me.Tmetin22.TabIndex = 10
        '
        'Label112
        '
        Me.Label112.Location = New System.Drawing.Point(276, 85)
        Me.Label112.Size = New System.Drawing.Size(260, 13)
        Me.Label112.AutoSize = True
        Me.Label112.Name = "Label112"
        Me.Label112.TabIndex = 11
        Me.Label112.Text = ""
        '
        'Label113
        '
        Me.Label113.Location = New System.Drawing.Point(546, 85)
        Me.Label113.Size = New System.Drawing.Size(260, 13)
        Me.Label113.AutoSize = True
        Me.Label113.Name = "Label113"
        Me.Label113.TabIndex = 12
        Me.Label113.Text = ""
        '
        'Label114
        '
        Me.Label114.Location = New System.Drawing.Point(6, 110)
        Me.Label114.Size = New System.Drawing.Size(260, 13)
        Me.Label114.AutoSize = True
        Me.Label114.Name = "Label114"
        Me.Label114.TabIndex = 13
        Me.Label114.Text = ""
        '
        'Label115
        '
        Me.Label115.Location = New System.Drawing.Point(276, 110)
        Me.Label115.Size = New System.Drawing.Size(260, 13)
        Me.Label115.AutoSize = True
        Me.Label115.Name = "Label115"
        Me.Label115.TabIndex = 14
        Me.Label115.Text = ""
        '
        'Label116
        '
        Me.Label116.Location = New System.Drawing.Point(546, 110)
        Me.Label116.Size = New System.Drawing.Size(260, 13)
        Me.Label116.AutoSize = True
        Me.Label116.Name = "Label116"
        Me.Label116.TabIndex = 15
        Me.Label116.Text = ""
        '
        'Label117
        '
        Me.Label117.Location = New System.Drawing.Point(6, 135)
        Me.Label117.Size = New System.Drawing.Size(260, 13)
        Me.Label117.AutoSize = True
        Me.Label117.Name = "Label117"
        Me.Label117.TabIndex = 16
        Me.Label117.Text = ""
        '
        'Label118
        '
        Me.Label118.Location = New System.Drawing.Point(276, 135)
        Me.Label118.Size = New System.Drawing.Size(260, 13)
        Me.Label118.AutoSize = True
        Me.Label118.Name = "Label118"
        Me.Label118.TabIndex = 17
        Me.Label118.Text = ""
        '
        'Label119
        '
        Me.Label119.Location = New System.Drawing.Point(6, 71)
        Me.Label119.Size = New System.Drawing.Size(260, 13)
        Me.Label119.AutoSize = True
        Me.Label119.Name = "Label119"
        Me.Label119.TabIndex = 5
        Me.Label119.Text = ""
        '
        'Label120
        '
        Me.Label120.Location = New System.Drawing.Point(276, 71)
        Me.Label120.Size = New System.Drawing.Size(260, 13)
        Me.Label120.AutoSize = True
        Me.Label120.Name = "Label120"
        Me.Label120.TabIndex = 6
        Me.Label120.Text = ""
        '
        'Label121
        '
        Me.Label121.Location = New System.Drawing.Point(546, 71)
        Me.Label121.Size = New System.Drawing.Size(260, 13)
        Me.Label121.AutoSize = True
        Me.Label121.Name = "Label121"
        Me.Label121.TabIndex = 7
        Me.Label121.Text = ""
        '
        'Label122
        '
        Me.Label122.Location = New System.Drawing.Point(6, 96)
        Me.Label122.Size = New System.Drawing.Size(102, 13)
        Me.Label122.AutoSize = True
        Me.Label122.Name = "Label122"
        Me.Label122.TabIndex = 11
        Me.Label122.Text = ""
        '
        'Label123
        '
        Me.Label123.Location = New System.Drawing.Point(276, 96)
        Me.Label123.Size = New System.Drawing.Size(102, 13)
        Me.Label123.AutoSize = True
        Me.Label123.Name = "Label123"
        Me.Label123.TabIndex = 12
        Me.Label123.Text = ""
        '
        'SimpleButton15
        '
        Me.SimpleButton15.Location = New System.Drawing.Point(6, 6)
        Me.SimpleButton15.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton15.Name = "SimpleButton15"
        Me.SimpleButton15.TabIndex = 0
        Me.SimpleButton15.Text = "..."
        '
        'SimpleButton16
        '
        Me.SimpleButton16.Location = New System.Drawing.Point(112, 6)
        Me.SimpleButton16.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton16.Name = "SimpleButton16"
        Me.SimpleButton16.TabIndex = 1
        Me.SimpleButton16.Text = "..."
        '
        'Label124
        '
        Me.Label124.Location = New System.Drawing.Point(546, 96)
        Me.Label124.Size = New System.Drawing.Size(102, 13)
        Me.Label124.AutoSize = True
        Me.Label124.Name = "Label124"
        Me.Label124.TabIndex = 13
        Me.Label124.Text = ""
        '
        'Label125
        '
        Me.Label125.Location = New System.Drawing.Point(6, 121)
        Me.Label125.Size = New System.Drawing.Size(102, 13)
        Me.Label125.AutoSize = True
        Me.Label125.Name = "Label125"
        Me.Label125.TabIndex = 15
        Me.Label125.Text = ""
        '
        'TextBox78
        '
        Me.TextBox78.Location = New System.Drawing.Point(111, 92)
        Me.TextBox78.Size = New System.Drawing.Size(155, 21)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.TabIndex = 8
        '
        'TextBox80
        '
        Me.TextBox80.Location = New System.Drawing.Point(381, 92)
        Me.TextBox80.Size = New System.Drawing.Size(155, 21)
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.TabIndex = 9
        '
        'TNsayi9
        '
        Me.TNsayi9.Location = New System.Drawing.Point(651, 92)
        Me.TNsayi9.Size = New System.Drawing.Size(155, 21)
        Me.TNsayi9.BackColor = System.Drawing.Color.White
        Me.TNsayi9.Name = "TNsayi9"
        Me.TNsayi9.TabIndex = 10
        '
        'TNsayi8
        '
        Me.TNsayi8.Location = New System.Drawing.Point(111, 117)
        Me.TNsayi8.Size = New System.Drawing.Size(155, 21)
        Me.TNsayi8.BackColor = System.Drawing.Color.White
        Me.TNsayi8.Name = "TNsayi8"
        Me.TNsayi8.TabIndex = 14
        '
        'Label126
        '
        Me.Label126.Location = New System.Drawing.Point(276, 121)
        Me.Label126.Size = New System.Drawing.Size(260, 13)
        Me.Label126.AutoSize = True
        Me.Label126.Name = "Label126"
        Me.Label126.TabIndex = 16
        Me.Label126.Text = ""
        '
        'XGrid5
        '
        Me.XGrid5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid5.Location = New System.Drawing.Point(564, 85)
        Me.XGrid5.Size = New System.Drawing.Size(422, 445)
        Me.XGrid5.BackColor = System.Drawing.Color.White
        Me.XGrid5.Name = "XGrid5"
        Me.XGrid5.TabIndex = 10
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.SimpleButton18)
        Me.Panel14.Controls.Add(Me.TNsayi1)
        Me.Panel14.Controls.Add(Me.XGrid4)
        Me.Panel14.Controls.Add(Me.LBL_CMik2Birim)
        Me.Panel14.Controls.Add(Me.LBL_GMik2Birim)
        Me.Panel14.Controls.Add(Me.LBL_KMik2Birim)
        Me.Panel14.Controls.Add(Me.LBL_CMik1Birim)
        Me.Panel14.Controls.Add(Me.LBL_GMik1Birim)
        Me.Panel14.Controls.Add(Me.LBL_KMik1Birim)
        Me.Panel14.Controls.Add(Me.LBL_2Brm)
        Me.Panel14.Controls.Add(Me.LBL_1Brm)
        Me.Panel14.Controls.Add(Me.LBL_AnaBrm)
        Me.Panel14.Controls.Add(Me.SimpleButton19)
        Me.Panel14.Controls.Add(Me.Lbl_YurOrtTar)
        Me.Panel14.Controls.Add(Me.Lbl_YurOrtalama)
        Me.Panel14.Controls.Add(Me.Label128)
        Me.Panel14.Controls.Add(Me.Txt_DipFiyat)
        Me.Panel14.Controls.Add(Me.Label21)
        Me.Panel14.Location = New System.Drawing.Point(6, 85)
        Me.Panel14.Size = New System.Drawing.Size(552, 413)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.TabIndex = 9
        Me.Panel14.Text = ""
        '
        'SimpleButton18
        '
        Me.SimpleButton18.Location = New System.Drawing.Point(6, 6)
        Me.SimpleButton18.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton18.Name = "SimpleButton18"
        Me.SimpleButton18.TabIndex = 0
        Me.SimpleButton18.Text = "..."
        '
        'TNsayi1
        '
        Me.TNsayi1.Location = New System.Drawing.Point(111, 42)
        Me.TNsayi1.Size = New System.Drawing.Size(155, 21)
        Me.TNsayi1.BackColor = System.Drawing.Color.White
        Me.TNsayi1.Name = "TNsayi1"
        Me.TNsayi1.TabIndex = 2
        '
        'XGrid4
        '
        Me.XGrid4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid4.Location = New System.Drawing.Point(6, 221)
        Me.XGrid4.Size = New System.Drawing.Size(540, 180)
        Me.XGrid4.BackColor = System.Drawing.Color.White
        Me.XGrid4.Name = "XGrid4"
        Me.XGrid4.TabIndex = 17
        '
        'LBL_CMik2Birim
        '
        Me.LBL_CMik2Birim.Location = New System.Drawing.Point(276, 46)
        Me.LBL_CMik2Birim.Size = New System.Drawing.Size(260, 13)
        Me.LBL_CMik2Birim.AutoSize = True
        Me.LBL_CMik2Birim.Name = "LBL_CMik2Birim"
        Me.LBL_CMik2Birim.TabIndex = 3
        Me.LBL_CMik2Birim.Text = "Cmik2birim"
        '
        'LBL_GMik2Birim
        '
        Me.LBL_GMik2Birim.Location = New System.Drawing.Point(6, 71)
        Me.LBL_GMik2Birim.Size = New System.Drawing.Size(260, 13)
        Me.LBL_GMik2Birim.AutoSize = True
        Me.LBL_GMik2Birim.Name = "LBL_GMik2Birim"
        Me.LBL_GMik2Birim.TabIndex = 4
        Me.LBL_GMik2Birim.Text = "Gmik2birim"
        '
        'LBL_KMik2Birim
        '
        Me.LBL_KMik2Birim.Location = New System.Drawing.Point(276, 71)
        Me.LBL_KMik2Birim.Size = New System.Drawing.Size(260, 13)
        Me.LBL_KMik2Birim.AutoSize = True
        Me.LBL_KMik2Birim.Name = "LBL_KMik2Birim"
        Me.LBL_KMik2Birim.TabIndex = 5
        Me.LBL_KMik2Birim.Text = "Kmik2birim"
        '
        'LBL_CMik1Birim
        '
        Me.LBL_CMik1Birim.Location = New System.Drawing.Point(6, 96)
        Me.LBL_CMik1Birim.Size = New System.Drawing.Size(260, 13)
        Me.LBL_CMik1Birim.AutoSize = True
        Me.LBL_CMik1Birim.Name = "LBL_CMik1Birim"
        Me.LBL_CMik1Birim.TabIndex = 6
        Me.LBL_CMik1Birim.Text = "Cmik1birim"
        '
        'LBL_GMik1Birim
        '
        Me.LBL_GMik1Birim.Location = New System.Drawing.Point(276, 96)
        Me.LBL_GMik1Birim.Size = New System.Drawing.Size(260, 13)
        Me.LBL_GMik1Birim.AutoSize = True
        Me.LBL_GMik1Birim.Name = "LBL_GMik1Birim"
        Me.LBL_GMik1Birim.TabIndex = 7
        Me.LBL_GMik1Birim.Text = "Gmik1birim"
        '
        'LBL_KMik1Birim
        '
        Me.LBL_KMik1Birim.Location = New System.Drawing.Point(6, 121)
        Me.LBL_KMik1Birim.Size = New System.Drawing.Size(260, 13)
        Me.LBL_KMik1Birim.AutoSize = True
        Me.LBL_KMik1Birim.Name = "LBL_KMik1Birim"
        Me.LBL_KMik1Birim.TabIndex = 8
        Me.LBL_KMik1Birim.Text = "Kmik1birim"
        '
        'LBL_2Brm
        '
        Me.LBL_2Brm.Location = New System.Drawing.Point(276, 121)
        Me.LBL_2Brm.Size = New System.Drawing.Size(260, 13)
        Me.LBL_2Brm.AutoSize = True
        Me.LBL_2Brm.Name = "LBL_2Brm"
        Me.LBL_2Brm.TabIndex = 9
        Me.LBL_2Brm.Text = "2brm"
        '
        'LBL_1Brm
        '
        Me.LBL_1Brm.Location = New System.Drawing.Point(6, 146)
        Me.LBL_1Brm.Size = New System.Drawing.Size(260, 13)
        Me.LBL_1Brm.AutoSize = True
        Me.LBL_1Brm.Name = "LBL_1Brm"
        Me.LBL_1Brm.TabIndex = 10
        Me.LBL_1Brm.Text = "1brm"
        '
        'LBL_AnaBrm
        '
        Me.LBL_AnaBrm.Location = New System.Drawing.Point(276, 146)
        Me.LBL_AnaBrm.Size = New System.Drawing.Size(260, 13)
        Me.LBL_AnaBrm.AutoSize = True
        Me.LBL_AnaBrm.Name = "LBL_AnaBrm"
        Me.LBL_AnaBrm.TabIndex = 11
        Me.LBL_AnaBrm.Text = "Anabrm"
        '
        'SimpleButton19
        '
        Me.SimpleButton19.Location = New System.Drawing.Point(112, 6)
        Me.SimpleButton19.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton19.Name = "SimpleButton19"
        Me.SimpleButton19.TabIndex = 1
        Me.SimpleButton19.Text = "..."
        '
        'Lbl_YurOrtTar
        '
        Me.Lbl_YurOrtTar.Location = New System.Drawing.Point(6, 171)
        Me.Lbl_YurOrtTar.Size = New System.Drawing.Size(260, 13)
        Me.Lbl_YurOrtTar.AutoSize = True
        Me.Lbl_YurOrtTar.Name = "Lbl_YurOrtTar"
        Me.Lbl_YurOrtTar.TabIndex = 12
        Me.Lbl_YurOrtTar.Text = "Yurorttar"
        '
        'Lbl_YurOrtalama
        '
        Me.Lbl_YurOrtalama.Location = New System.Drawing.Point(276, 171)
        Me.Lbl_YurOrtalama.Size = New System.Drawing.Size(260, 13)
        Me.Lbl_YurOrtalama.AutoSize = True
        Me.Lbl_YurOrtalama.Name = "Lbl_YurOrtalama"
        Me.Lbl_YurOrtalama.TabIndex = 13
        Me.Lbl_YurOrtalama.Text = "Yurortalama"
        '
        'Label128
        '
        Me.Label128.Location = New System.Drawing.Point(6, 196)
        Me.Label128.Size = New System.Drawing.Size(102, 13)
        Me.Label128.AutoSize = True
        Me.Label128.Name = "Label128"
        Me.Label128.TabIndex = 15
        Me.Label128.Text = ""
        '
        'Txt_DipFiyat
        '
        Me.Txt_DipFiyat.Location = New System.Drawing.Point(111, 192)
        Me.Txt_DipFiyat.Size = New System.Drawing.Size(155, 21)
        Me.Txt_DipFiyat.Name = "Txt_DipFiyat"
        Me.Txt_DipFiyat.TabIndex = 14
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(276, 196)
        Me.Label21.Size = New System.Drawing.Size(260, 13)
        Me.Label21.AutoSize = True
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 16
        Me.Label21.Text = ""
        '
        'CB_DipDov
        '
        Me.CB_DipDov.Location = New System.Drawing.Point(111, 6)
        Me.CB_DipDov.Size = New System.Drawing.Size(155, 21)
        Me.CB_DipDov.Name = "CB_DipDov"
        Me.CB_DipDov.TabIndex = 0
        '
        'RB_BarkodEk
        '
        Me.RB_BarkodEk.Location = New System.Drawing.Point(276, 6)
        Me.RB_BarkodEk.Size = New System.Drawing.Size(260, 21)
        Me.RB_BarkodEk.Name = "RB_BarkodEk"
        Me.RB_BarkodEk.TabIndex = 1
        Me.RB_BarkodEk.Text = "Barkodek"
        '
        'CB_EkBarkod
        '
        Me.CB_EkBarkod.Location = New System.Drawing.Point(651, 6)
        Me.CB_EkBarkod.Size = New System.Drawing.Size(155, 21)
        Me.CB_EkBarkod.Name = "CB_EkBarkod"
        Me.CB_EkBarkod.TabIndex = 2
        '
        'RB_Barkod2
        '
        Me.RB_Barkod2.Location = New System.Drawing.Point(6, 31)
        Me.RB_Barkod2.Size = New System.Drawing.Size(260, 21)
        Me.RB_Barkod2.Name = "RB_Barkod2"
        Me.RB_Barkod2.TabIndex = 3
        Me.RB_Barkod2.Text = "Barkod2"
        '
        'RB_Barkod1
        '
        Me.RB_Barkod1.Location = New System.Drawing.Point(276, 31)
        Me.RB_Barkod1.Size = New System.Drawing.Size(260, 21)
        Me.RB_Barkod1.Name = "RB_Barkod1"
        Me.RB_Barkod1.TabIndex = 4
        Me.RB_Barkod1.Text = "Barkod1"
        '
        'RB_Barkod
        '
        Me.RB_Barkod.Location = New System.Drawing.Point(546, 31)
        Me.RB_Barkod.Size = New System.Drawing.Size(260, 21)
        Me.RB_Barkod.Name = "RB_Barkod"
        Me.RB_Barkod.TabIndex = 5
        Me.RB_Barkod.Text = "Barkod"
        '
        'Label130
        '
        Me.Label130.Location = New System.Drawing.Point(6, 60)
        Me.Label130.Size = New System.Drawing.Size(260, 13)
        Me.Label130.AutoSize = True
        Me.Label130.Name = "Label130"
        Me.Label130.TabIndex = 6
        Me.Label130.Text = ""
        '
        'Label129
        '
        Me.Label129.Location = New System.Drawing.Point(276, 60)
        Me.Label129.Size = New System.Drawing.Size(260, 13)
        Me.Label129.AutoSize = True
        Me.Label129.Name = "Label129"
        Me.Label129.TabIndex = 7
        Me.Label129.Text = ""
        '
        'Label127
        '
        Me.Label127.Location = New System.Drawing.Point(546, 60)
        Me.Label127.Size = New System.Drawing.Size(260, 13)
        Me.Label127.AutoSize = True
        Me.Label127.Name = "Label127"
        Me.Label127.TabIndex = 8
        Me.Label127.Text = ""
        '
        'XGrid6
        '
        Me.XGrid6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid6.Location = New System.Drawing.Point(564, 6)
        Me.XGrid6.Size = New System.Drawing.Size(422, 524)
        Me.XGrid6.BackColor = System.Drawing.Color.White
        Me.XGrid6.Name = "XGrid6"
        Me.XGrid6.TabIndex = 1
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.SimpleButton21)
        Me.Panel9.Controls.Add(Me.SimpleButton23)
        Me.Panel9.Controls.Add(Me.SimpleButton22)
        Me.Panel9.Location = New System.Drawing.Point(6, 6)
        Me.Panel9.Size = New System.Drawing.Size(282, 82)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.TabIndex = 0
        Me.Panel9.Text = ""
        '
        'SimpleButton21
        '
        Me.SimpleButton21.Location = New System.Drawing.Point(6, 6)
        Me.SimpleButton21.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton21.Name = "SimpleButton21"
        Me.SimpleButton21.TabIndex = 0
        Me.SimpleButton21.Text = "..."
        '
        'SimpleButton23
        '
        Me.SimpleButton23.Location = New System.Drawing.Point(112, 6)
        Me.SimpleButton23.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton23.Name = "SimpleButton23"
        Me.SimpleButton23.TabIndex = 1
        Me.SimpleButton23.Text = "..."
        '
        'SimpleButton22
        '
        Me.SimpleButton22.Location = New System.Drawing.Point(6, 40)
        Me.SimpleButton22.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton22.Name = "SimpleButton22"
        Me.SimpleButton22.TabIndex = 2
        Me.SimpleButton22.Text = "..."
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.TbTarih2)
        Me.Panel10.Controls.Add(Me.TextBox85)
        Me.Panel10.Controls.Add(Me.Label137)
        Me.Panel10.Controls.Add(Me.TextBox84)
        Me.Panel10.Controls.Add(Me.Label134)
        Me.Panel10.Controls.Add(Me.TextBox86)
        Me.Panel10.Controls.Add(Me.Label138)
        Me.Panel10.Controls.Add(Me.TextBox87)
        Me.Panel10.Controls.Add(Me.Label139)
        Me.Panel10.Controls.Add(Me.TextBox88)
        Me.Panel10.Controls.Add(Me.Label140)
        Me.Panel10.Controls.Add(Me.TextBox89)
        Me.Panel10.Controls.Add(Me.Label141)
        Me.Panel10.Controls.Add(Me.SimpleButton26)
        Me.Panel10.Location = New System.Drawing.Point(6, 94)
        Me.Panel10.Size = New System.Drawing.Size(552, 152)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.TabIndex = 2
        Me.Panel10.Text = ""
        '
        'TbTarih2
        '
        Me.TbTarih2.Location = New System.Drawing.Point(111, 42)
        Me.TbTarih2.Size = New System.Drawing.Size(155, 21)
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.TabIndex = 1
        '
        'Tb_SipTar1
        '
        Me.Tb_SipTar1.Location = New System.Drawing.Point(111, 42)
        Me.Tb_SipTar1.Size = New System.Drawing.Size(155, 21)
        Me.Tb_SipTar1.BackColor = System.Drawing.Color.White
        Me.Tb_SipTar1.Name = "Tb_SipTar1"
        Me.Tb_SipTar1.TabIndex = 2
        '
        'Label131
        '
        Me.Label131.Location = New System.Drawing.Point(276, 46)
        Me.Label131.Size = New System.Drawing.Size(260, 13)
        Me.Label131.AutoSize = True
        Me.Label131.Name = "Label131"
        Me.Label131.TabIndex = 3
        Me.Label131.Text = ""
        '
        'Label132
        '
        Me.Label132.Location = New System.Drawing.Point(546, 46)
        Me.Label132.Size = New System.Drawing.Size(260, 13)
        Me.Label132.AutoSize = True
        Me.Label132.Name = "Label132"
        Me.Label132.TabIndex = 4
        Me.Label132.Text = ""
        '
        'Label133
        '
        Me.Label133.Location = New System.Drawing.Point(6, 71)
        Me.Label133.Size = New System.Drawing.Size(102, 13)
        Me.Label133.AutoSize = True
        Me.Label133.Name = "Label133"
        Me.Label133.TabIndex = 8
        Me.Label133.Text = ""
        '
        'Txt_SipCari
        '
        Me.Txt_SipCari.Location = New System.Drawing.Point(111, 67)
        Me.Txt_SipCari.Size = New System.Drawing.Size(155, 21)
        Me.Txt_SipCari.Name = "Txt_SipCari"
        Me.Txt_SipCari.TabIndex = 5
        '
        'SimpleButton24
        '
        Me.SimpleButton24.Location = New System.Drawing.Point(6, 6)
        Me.SimpleButton24.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton24.Name = "SimpleButton24"
        Me.SimpleButton24.TabIndex = 0
        Me.SimpleButton24.Text = "..."
        '
        'Lbl_SipCari
        '
        Me.Lbl_SipCari.Location = New System.Drawing.Point(276, 71)
        Me.Lbl_SipCari.Size = New System.Drawing.Size(102, 13)
        Me.Lbl_SipCari.AutoSize = True
        Me.Lbl_SipCari.Name = "Lbl_SipCari"
        Me.Lbl_SipCari.TabIndex = 9
        Me.Lbl_SipCari.Text = "Cari"
        '
        'CB_SipTur
        '
        Me.CB_SipTur.Location = New System.Drawing.Point(381, 67)
        Me.CB_SipTur.Size = New System.Drawing.Size(155, 21)
        Me.CB_SipTur.Name = "CB_SipTur"
        Me.CB_SipTur.TabIndex = 6
        '
        'Label135
        '
        Me.Label135.Location = New System.Drawing.Point(546, 71)
        Me.Label135.Size = New System.Drawing.Size(102, 13)
        Me.Label135.AutoSize = True
        Me.Label135.Name = "Label135"
        Me.Label135.TabIndex = 10
        Me.Label135.Text = ""
        '
        'CB_SipDurum
        '
        Me.CB_SipDurum.Location = New System.Drawing.Point(651, 67)
        Me.CB_SipDurum.Size = New System.Drawing.Size(155, 21)
        Me.CB_SipDurum.Name = "CB_SipDurum"
        Me.CB_SipDurum.TabIndex = 7
        '
        'Label136
        '
        Me.Label136.Location = New System.Drawing.Point(6, 96)
        Me.Label136.Size = New System.Drawing.Size(102, 13)
        Me.Label136.AutoSize = True
        Me.Label136.Name = "Label136"
        Me.Label136.TabIndex = 12
        Me.Label136.Text = ""
        '
        'SimpleButton25
        '
        Me.SimpleButton25.Location = New System.Drawing.Point(112, 6)
        Me.SimpleButton25.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton25.Name = "SimpleButton25"
        Me.SimpleButton25.TabIndex = 1
        Me.SimpleButton25.Text = "Listele"
        '
        'XGrid7
        '
        Me.XGrid7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid7.Location = New System.Drawing.Point(6, 121)
        Me.XGrid7.Size = New System.Drawing.Size(980, 409)
        Me.XGrid7.BackColor = System.Drawing.Color.White
        Me.XGrid7.Name = "XGrid7"
        Me.XGrid7.TabIndex = 13
        '
        'Tb_SipTar2
        '
        Me.Tb_SipTar2.Location = New System.Drawing.Point(111, 92)
        Me.Tb_SipTar2.Size = New System.Drawing.Size(155, 21)
        Me.Tb_SipTar2.BackColor = System.Drawing.Color.White
        Me.Tb_SipTar2.Name = "Tb_SipTar2"
        Me.Tb_SipTar2.TabIndex = 11
        '
        'TextBox85
        '
        Me.TextBox85.Location = New System.Drawing.Point(381, 42)
        Me.TextBox85.Size = New System.Drawing.Size(155, 21)
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.TabIndex = 2
        '
        'Label137
        '
        Me.Label137.Location = New System.Drawing.Point(6, 71)
        Me.Label137.Size = New System.Drawing.Size(102, 13)
        Me.Label137.AutoSize = True
        Me.Label137.Name = "Label137"
        Me.Label137.TabIndex = 5
        Me.Label137.Text = ""
        '
        'TextBox84
        '
        Me.TextBox84.Location = New System.Drawing.Point(111, 67)
        Me.TextBox84.Size = New System.Drawing.Size(155, 21)
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.TabIndex = 3
        '
        'Label134
        '
        Me.Label134.Location = New System.Drawing.Point(276, 71)
        Me.Label134.Size = New System.Drawing.Size(102, 13)
        Me.Label134.AutoSize = True
        Me.Label134.Name = "Label134"
        Me.Label134.TabIndex = 6
        Me.Label134.Text = ""
        '
        'TextBox86
        '
        Me.TextBox86.Location = New System.Drawing.Point(381, 67)
        Me.TextBox86.Size = New System.Drawing.Size(155, 21)
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.TabIndex = 4
        '
        'Label138
        '
        Me.Label138.Location = New System.Drawing.Point(6, 96)
        Me.Label138.Size = New System.Drawing.Size(102, 13)
        Me.Label138.AutoSize = True
        Me.Label138.Name = "Label138"
        Me.Label138.TabIndex = 9
        Me.Label138.Text = ""
        '
        'TextBox87
        '
        Me.TextBox87.Location = New System.Drawing.Point(111, 92)
        Me.TextBox87.Size = New System.Drawing.Size(155, 21)
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.TabIndex = 7
        '
        'Label139
        '
        Me.Label139.Location = New System.Drawing.Point(276, 96)
        Me.Label139.Size = New System.Drawing.Size(102, 13)
        Me.Label139.AutoSize = True
        Me.Label139.Name = "Label139"
        Me.Label139.TabIndex = 10
        Me.Label139.Text = ""
        '
        'TextBox88
        '
        Me.TextBox88.Location = New System.Drawing.Point(381, 92)
        Me.TextBox88.Size = New System.Drawing.Size(155, 21)
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.TabIndex = 8
        '
        'Label140
        '
        Me.Label140.Location = New System.Drawing.Point(6, 121)
        Me.Label140.Size = New System.Drawing.Size(102, 13)
        Me.Label140.AutoSize = True
        Me.Label140.Name = "Label140"
        Me.Label140.TabIndex = 12
        Me.Label140.Text = ""
        '
        'TextBox89
        '
        Me.TextBox89.Location = New System.Drawing.Point(111, 117)
        Me.TextBox89.Size = New System.Drawing.Size(155, 21)
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.TabIndex = 11
        '
        'Label141
        '
        Me.Label141.Location = New System.Drawing.Point(276, 121)
        Me.Label141.Size = New System.Drawing.Size(260, 13)
        Me.Label141.AutoSize = True
        Me.Label141.Name = "Label141"
        Me.Label141.TabIndex = 13
        Me.Label141.Text = ""
        '
        'SimpleButton26
        '
        Me.SimpleButton26.Location = New System.Drawing.Point(6, 6)
        Me.SimpleButton26.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton26.Name = "SimpleButton26"
        Me.SimpleButton26.TabIndex = 0
        Me.SimpleButton26.Text = "..."
        '
        'PNL_Grup7
        '
        Me.PNL_Grup7.Controls.Add(Me.Btn_Grup7)
        Me.PNL_Grup7.Controls.Add(Me.Txt_Grup7)
        Me.PNL_Grup7.Controls.Add(Me.Label142)
        Me.PNL_Grup7.Controls.Add(Me.ComboBox29)
        Me.PNL_Grup7.Controls.Add(Me.Label143)
        Me.PNL_Grup7.Controls.Add(Me.Label144)
        Me.PNL_Grup7.Controls.Add(Me.Label145)
        Me.PNL_Grup7.Controls.Add(Me.SimpleButton27)
        Me.PNL_Grup7.Controls.Add(Me.SimpleButton28)
        Me.PNL_Grup7.Controls.Add(Me.TextBox90)
        Me.PNL_Grup7.Controls.Add(Me.TextBox91)
        Me.PNL_Grup7.Controls.Add(Me.Label146)
        Me.PNL_Grup7.Controls.Add(Me.Label147)
        Me.PNL_Grup7.Controls.Add(Me.CB_Uretim)
        Me.PNL_Grup7.Controls.Add(Me.Label148)
        Me.PNL_Grup7.Controls.Add(Me.SimpleButton29)
        Me.PNL_Grup7.Controls.Add(Me.SimpleButton30)
        Me.PNL_Grup7.Controls.Add(Me.TextBox92)
        Me.PNL_Grup7.Location = New System.Drawing.Point(6, 35)
        Me.PNL_Grup7.Size = New System.Drawing.Size(822, 127)
        Me.PNL_Grup7.Name = "PNL_Grup7"
        Me.PNL_Grup7.TabIndex = 4
        Me.PNL_Grup7.Text = ""
        '
        'Btn_Grup7
        '
        Me.Btn_Grup7.Location = New System.Drawing.Point(6, 6)
        Me.Btn_Grup7.Size = New System.Drawing.Size(100, 30)
        Me.Btn_Grup7.Name = "Btn_Grup7"
        Me.Btn_Grup7.TabIndex = 0
        Me.Btn_Grup7.Text = "Grup7"
        '
        'Txt_Grup7
        '
        Me.Txt_Grup7.Location = New System.Drawing.Point(111, 42)
        Me.Txt_Grup7.Size = New System.Drawing.Size(155, 21)
        Me.Txt_Grup7.Name = "Txt_Grup7"
        Me.Txt_Grup7.TabIndex = 5
        '
        'Label142
        '
        Me.Label142.Location = New System.Drawing.Point(276, 46)
        Me.Label142.Size = New System.Drawing.Size(102, 13)
        Me.Label142.AutoSize = True
        Me.Label142.Name = "Label142"
        Me.Label142.TabIndex = 7
        Me.Label142.Text = ""
        '
        'ComboBox29
        '
        Me.ComboBox29.Location = New System.Drawing.Point(381, 42)
        Me.ComboBox29.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox29.Name = "ComboBox29"
        Me.ComboBox29.TabIndex = 6
        '
        'Label143
        '
        Me.Label143.Location = New System.Drawing.Point(546, 46)
        Me.Label143.Size = New System.Drawing.Size(260, 13)
        Me.Label143.AutoSize = True
        Me.Label143.Name = "Label143"
        Me.Label143.TabIndex = 8
        Me.Label143.Text = ""
        '
        'Label144
        '
        Me.Label144.Location = New System.Drawing.Point(6, 71)
        Me.Label144.Size = New System.Drawing.Size(102, 13)
        Me.Label144.AutoSize = True
        Me.Label144.Name = "Label144"
        Me.Label144.TabIndex = 11
        Me.Label144.Text = ""
        '
        'Label145
        '
        Me.Label145.Location = New System.Drawing.Point(276, 71)
        Me.Label145.Size = New System.Drawing.Size(102, 13)
        Me.Label145.AutoSize = True
        Me.Label145.Name = "Label145"
        Me.Label145.TabIndex = 12
        Me.Label145.Text = ""
        '
        'SimpleButton27
        '
        Me.SimpleButton27.Location = New System.Drawing.Point(112, 6)
        Me.SimpleButton27.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton27.Name = "SimpleButton27"
        Me.SimpleButton27.TabIndex = 1
        Me.SimpleButton27.Text = "..."
        '
        'SimpleButton28
        '
        Me.SimpleButton28.Location = New System.Drawing.Point(218, 6)
        Me.SimpleButton28.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton28.Name = "SimpleButton28"
        Me.SimpleButton28.TabIndex = 2
        Me.SimpleButton28.Text = "..."
        '
        'TextBox90
        '
        Me.TextBox90.Location = New System.Drawing.Point(111, 67)
        Me.TextBox90.Size = New System.Drawing.Size(155, 21)
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.TabIndex = 9
        '
        'TextBox91
        '
        Me.TextBox91.Location = New System.Drawing.Point(381, 67)
        Me.TextBox91.Size = New System.Drawing.Size(155, 21)
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.TabIndex = 10
        '
        'Label146
        '
        Me.Label146.Location = New System.Drawing.Point(546, 71)
        Me.Label146.Size = New System.Drawing.Size(260, 13)
        Me.Label146.AutoSize = True
        Me.Label146.Name = "Label146"
        Me.Label146.TabIndex = 13
        Me.Label146.Text = ""
        '
        'Label147
        '
        Me.Label147.Location = New System.Drawing.Point(6, 96)
        Me.Label147.Size = New System.Drawing.Size(102, 13)
        Me.Label147.AutoSize = True
        Me.Label147.Name = "Label147"
        Me.Label147.TabIndex = 16
        Me.Label147.Text = ""
        '
        'CB_Uretim
        '
        Me.CB_Uretim.Location = New System.Drawing.Point(111, 92)
        Me.CB_Uretim.Size = New System.Drawing.Size(155, 21)
        Me.CB_Uretim.Name = "CB_Uretim"
        Me.CB_Uretim.TabIndex = 14
        '
        'Label148
        '
        Me.Label148.Location = New System.Drawing.Point(276, 96)
        Me.Label148.Size = New System.Drawing.Size(102, 13)
        Me.Label148.AutoSize = True
        Me.Label148.Name = "Label148"
        Me.Label148.TabIndex = 17
        Me.Label148.Text = ""
        '
        'SimpleButton29
        '
        Me.SimpleButton29.Location = New System.Drawing.Point(324, 6)
        Me.SimpleButton29.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton29.Name = "SimpleButton29"
        Me.SimpleButton29.TabIndex = 3
        Me.SimpleButton29.Text = "..."
        '
        'SimpleButton30
        '
        Me.SimpleButton30.Location = New System.Drawing.Point(430, 6)
        Me.SimpleButton30.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton30.Name = "SimpleButton30"
        Me.SimpleButton30.TabIndex = 4
        Me.SimpleButton30.Text = "Stok Öznitelik Bilgileri"
        '
        'TextBox92
        '
        Me.TextBox92.Location = New System.Drawing.Point(381, 92)
        Me.TextBox92.Size = New System.Drawing.Size(155, 21)
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.TabIndex = 15
        '
        'Label149
        '
        Me.Label149.Location = New System.Drawing.Point(6, 10)
        Me.Label149.Size = New System.Drawing.Size(102, 13)
        Me.Label149.AutoSize = True
        Me.Label149.Name = "Label149"
        Me.Label149.TabIndex = 2
        Me.Label149.Text = ""
        '
        'TabPage20
        '
        Me.TabPage20.Location = New System.Drawing.Point(4, 22)
        Me.TabPage20.Size = New System.Drawing.Size(992, 536)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Text = "Sayfa 20"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.XGrid8)
        Me.Panel11.Location = New System.Drawing.Point(6, 168)
        Me.Panel11.Size = New System.Drawing.Size(282, 6)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.TabIndex = 5
        Me.Panel11.Text = ""
        '
        'XGrid8
        '
        Me.XGrid8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid8.Location = New System.Drawing.Point(0, 0)
        Me.XGrid8.Size = New System.Drawing.Size(282, 0)
        Me.XGrid8.BackColor = System.Drawing.Color.White
        Me.XGrid8.Name = "XGrid8"
        Me.XGrid8.TabIndex = 0
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.Button41)
        Me.Panel12.Controls.Add(Me.D_ACIKLAMA)
        Me.Panel12.Controls.Add(Me.D_ORJINAL)
        Me.Panel12.Controls.Add(Me.Label150)
        Me.Panel12.Controls.Add(Me.Label151)
        Me.Panel12.Controls.Add(Me.SimpleButton32)
        Me.Panel12.Controls.Add(Me.SimpleButton31)
        Me.Panel12.Controls.Add(Me.SimpleButton33)
        Me.Panel12.Controls.Add(Me.SimpleButton34)
        Me.Panel12.Controls.Add(Me.SimpleButton35)
        Me.Panel12.Controls.Add(Me.Label152)
        Me.Panel12.Controls.Add(Me.Label153)
        Me.Panel12.Controls.Add(Me.SimpleButton36)
        Me.Panel12.Controls.Add(Me.TextBox93)
        Me.Panel12.Location = New System.Drawing.Point(294, 168)
        Me.Panel12.Size = New System.Drawing.Size(552, 161)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.TabIndex = 6
        Me.Panel12.Text = ""
        '
        'Button41
        '
        Me.Button41.Location = New System.Drawing.Point(6, 6)
        Me.Button41.Size = New System.Drawing.Size(100, 30)
        Me.Button41.Name = "Button41"
        Me.Button41.TabIndex = 0
        Me.Button41.Text = "..."
        '
        'D_ACIKLAMA
        '
        Me.D_ACIKLAMA.Location = New System.Drawing.Point(111, 76)
        Me.D_ACIKLAMA.Size = New System.Drawing.Size(155, 21)
        Me.D_ACIKLAMA.Name = "D_ACIKLAMA"
        Me.D_ACIKLAMA.TabIndex = 7
        '
        'D_ORJINAL
        '
        Me.D_ORJINAL.Location = New System.Drawing.Point(381, 76)
        Me.D_ORJINAL.Size = New System.Drawing.Size(155, 21)
        Me.D_ORJINAL.Name = "D_ORJINAL"
        Me.D_ORJINAL.TabIndex = 8
        '
        'Label150
        '
        Me.Label150.Location = New System.Drawing.Point(6, 105)
        Me.Label150.Size = New System.Drawing.Size(260, 13)
        Me.Label150.AutoSize = True
        Me.Label150.Name = "Label150"
        Me.Label150.TabIndex = 9
        Me.Label150.Text = ""
        '
        'Label151
        '
        Me.Label151.Location = New System.Drawing.Point(276, 105)
        Me.Label151.Size = New System.Drawing.Size(260, 13)
        Me.Label151.AutoSize = True
        Me.Label151.Name = "Label151"
        Me.Label151.TabIndex = 10
        Me.Label151.Text = ""
        '
        'SimpleButton32
        '
        Me.SimpleButton32.Location = New System.Drawing.Point(112, 6)
        Me.SimpleButton32.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton32.Name = "SimpleButton32"
        Me.SimpleButton32.TabIndex = 1
        Me.SimpleButton32.Text = "..."
        '
        'SimpleButton31
        '
        Me.SimpleButton31.Location = New System.Drawing.Point(218, 6)
        Me.SimpleButton31.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton31.Name = "SimpleButton31"
        Me.SimpleButton31.TabIndex = 2
        Me.SimpleButton31.Text = "..."
        '
        'SimpleButton33
        '
        Me.SimpleButton33.Location = New System.Drawing.Point(324, 6)
        Me.SimpleButton33.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton33.Name = "SimpleButton33"
        Me.SimpleButton33.TabIndex = 3
        Me.SimpleButton33.Text = "..."
        '
        'SimpleButton34
        '
        Me.SimpleButton34.Location = New System.Drawing.Point(430, 6)
        Me.SimpleButton34.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton34.Name = "SimpleButton34"
        Me.SimpleButton34.TabIndex = 4
        Me.SimpleButton34.Text = "..."
        '
        'SimpleButton35
        '
        Me.SimpleButton35.Location = New System.Drawing.Point(6, 40)
        Me.SimpleButton35.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton35.Name = "SimpleButton35"
        Me.SimpleButton35.TabIndex = 5
        Me.SimpleButton35.Text = "..."
        '
        'Label152
        '
        Me.Label152.Location = New System.Drawing.Point(6, 130)
        Me.Label152.Size = New System.Drawing.Size(260, 13)
        Me.Label152.AutoSize = True
        Me.Label152.Name = "Label152"
        Me.Label152.TabIndex = 12
        Me.Label152.Text = ""
        '
        'Label153
        '
        Me.Label153.Location = New System.Drawing.Point(276, 130)
        Me.Label153.Size = New System.Drawing.Size(102, 13)
        Me.Label153.AutoSize = True
        Me.Label153.Name = "Label153"
        Me.Label153.TabIndex = 13
        Me.Label153.Text = ""
        '
        'SimpleButton36
        '
        Me.SimpleButton36.Location = New System.Drawing.Point(112, 40)
        Me.SimpleButton36.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton36.Name = "SimpleButton36"
        Me.SimpleButton36.TabIndex = 6
        Me.SimpleButton36.Text = "..."
        '
        'TextBox93
        '
        Me.TextBox93.Location = New System.Drawing.Point(381, 126)
        Me.TextBox93.Size = New System.Drawing.Size(155, 21)
        Me.TextBox93.Name = "TextBox93"
        Me.TextBox93.TabIndex = 11
        '
        'Panel15
        '
        Me.Panel15.Location = New System.Drawing.Point(852, 168)
        Me.Panel15.Size = New System.Drawing.Size(10, 4)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.TabIndex = 7
        Me.Panel15.Text = ""
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.C_Bar_Depo)
        Me.Panel13.Controls.Add(Me.Label154)
        Me.Panel13.Controls.Add(Me.CheckBox_WebAktif)
        Me.Panel13.Controls.Add(Me.SimpleButton38)
        Me.Panel13.Controls.Add(Me.hf_8)
        Me.Panel13.Controls.Add(Me.hf_7)
        Me.Panel13.Controls.Add(Me.Label155)
        Me.Panel13.Controls.Add(Me.TbTarih1)
        Me.Panel13.Controls.Add(Me.SimpleButton37)
        Me.Panel13.Controls.Add(Me.Label157)
        Me.Panel13.Controls.Add(Me.Label156)
        Me.Panel13.Controls.Add(Me.SimpleButton39)
        Me.Panel13.Controls.Add(Me.TextBox95)
        Me.Panel13.Controls.Add(Me.TextBox94)
        Me.Panel13.Controls.Add(Me.Label159)
        Me.Panel13.Controls.Add(Me.Label158)
        Me.Panel13.Controls.Add(Me.Label56)
        Me.Panel13.Controls.Add(Me.ComboBox19)
        Me.Panel13.Location = New System.Drawing.Point(6, 343)
        Me.Panel13.Size = New System.Drawing.Size(822, 152)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.TabIndex = 8
        Me.Panel13.Text = ""
        '
        'C_Bar_Depo
        '
        Me.C_Bar_Depo.Location = New System.Drawing.Point(111, 42)
        Me.C_Bar_Depo.Size = New System.Drawing.Size(155, 21)
        Me.C_Bar_Depo.Name = "C_Bar_Depo"
        Me.C_Bar_Depo.TabIndex = 3
        '
        'Label154
        '
        Me.Label154.Location = New System.Drawing.Point(276, 46)
        Me.Label154.Size = New System.Drawing.Size(260, 13)
        Me.Label154.AutoSize = True
        Me.Label154.Name = "Label154"
        Me.Label154.TabIndex = 5
        Me.Label154.Text = ""
        '
        'CheckBox_WebAktif
        '
        Me.CheckBox_WebAktif.Location = New System.Drawing.Point(546, 42)
        Me.CheckBox_WebAktif.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox_WebAktif.Name = "CheckBox_WebAktif"
        Me.CheckBox_WebAktif.TabIndex = 4
        Me.CheckBox_WebAktif.Text = "Checkbox Web Aktif"
        '
        'SimpleButton38
        '
        Me.SimpleButton38.Location = New System.Drawing.Point(6, 6)
        Me.SimpleButton38.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton38.Name = "SimpleButton38"
        Me.SimpleButton38.TabIndex = 0
        Me.SimpleButton38.Text = "..."
        '
        'hf_8
        '
        Me.hf_8.Location = New System.Drawing.Point(111, 67)
        Me.hf_8.Size = New System.Drawing.Size(155, 21)
        Me.hf_8.BackColor = System.Drawing.Color.White
        Me.hf_8.Name = "hf_8"
        Me.hf_8.TabIndex = 6
        '
        'hf_7
        '
        Me.hf_7.Location = New System.Drawing.Point(381, 67)
        Me.hf_7.Size = New System.Drawing.Size(155, 21)
        Me.hf_7.BackColor = System.Drawing.Color.White
        Me.hf_7.Name = "hf_7"
        Me.hf_7.TabIndex = 7
        '
        'Label155
        '
        Me.Label155.Location = New System.Drawing.Point(546, 71)
        Me.Label155.Size = New System.Drawing.Size(102, 13)
        Me.Label155.AutoSize = True
        Me.Label155.Name = "Label155"
        Me.Label155.TabIndex = 9
        Me.Label155.Text = ""
        '
        'TbTarih1
        '
        Me.TbTarih1.Location = New System.Drawing.Point(651, 67)
        Me.TbTarih1.Size = New System.Drawing.Size(155, 21)
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.TabIndex = 8
        '
        'SimpleButton37
        '
        Me.SimpleButton37.Location = New System.Drawing.Point(112, 6)
        Me.SimpleButton37.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton37.Name = "SimpleButton37"
        Me.SimpleButton37.TabIndex = 1
        Me.SimpleButton37.Text = "..."
        '
        'Label157
        '
        Me.Label157.Location = New System.Drawing.Point(6, 96)
        Me.Label157.Size = New System.Drawing.Size(102, 13)
        Me.Label157.AutoSize = True
        Me.Label157.Name = "Label157"
        Me.Label157.TabIndex = 12
        Me.Label157.Text = ""
        '
        'Label156
        '
        Me.Label156.Location = New System.Drawing.Point(276, 96)
        Me.Label156.Size = New System.Drawing.Size(102, 13)
        Me.Label156.AutoSize = True
        Me.Label156.Name = "Label156"
        Me.Label156.TabIndex = 13
        Me.Label156.Text = ""
        '
        'SimpleButton39
        '
        Me.SimpleButton39.Location = New System.Drawing.Point(218, 6)
        Me.SimpleButton39.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton39.Name = "SimpleButton39"
        Me.SimpleButton39.TabIndex = 2
        Me.SimpleButton39.Text = "..."
        '
        'TextBox95
        '
        Me.TextBox95.Location = New System.Drawing.Point(111, 92)
        Me.TextBox95.Size = New System.Drawing.Size(155, 21)
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.TabIndex = 10
        '
        'TextBox94
        '
        Me.TextBox94.Location = New System.Drawing.Point(381, 92)
        Me.TextBox94.Size = New System.Drawing.Size(155, 21)
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.TabIndex = 11
        '
        'Label159
        '
        Me.Label159.Location = New System.Drawing.Point(546, 96)
        Me.Label159.Size = New System.Drawing.Size(260, 13)
        Me.Label159.AutoSize = True
        Me.Label159.Name = "Label159"
        Me.Label159.TabIndex = 14
        Me.Label159.Text = ""
        '
        'Label158
        '
        Me.Label158.Location = New System.Drawing.Point(6, 121)
        Me.Label158.Size = New System.Drawing.Size(260, 13)
        Me.Label158.AutoSize = True
        Me.Label158.Name = "Label158"
        Me.Label158.TabIndex = 16
        Me.Label158.Text = ""
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(276, 121)
        Me.Label56.Size = New System.Drawing.Size(102, 13)
        Me.Label56.AutoSize = True
        Me.Label56.Name = "Label56"
        Me.Label56.TabIndex = 17
        Me.Label56.Text = ""
        '
        'ComboBox19
        '
        Me.ComboBox19.Location = New System.Drawing.Point(381, 117)
        Me.ComboBox19.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.TabIndex = 15
        '
        'L_ETIC_MODEL
        '
        Me.L_ETIC_MODEL.Location = New System.Drawing.Point(276, 35)
        Me.L_ETIC_MODEL.Size = New System.Drawing.Size(260, 13)
        Me.L_ETIC_MODEL.AutoSize = True
        Me.L_ETIC_MODEL.Name = "L_ETIC_MODEL"
        Me.L_ETIC_MODEL.TabIndex = 4
        Me.L_ETIC_MODEL.Text = "E-Ticaret Model"
        '
        'ComboBox18
        '
        Me.ComboBox18.Location = New System.Drawing.Point(111, 6)
        Me.ComboBox18.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.TabIndex = 0
        '
        'L_ETIC_MARKA
        '
        Me.L_ETIC_MARKA.Location = New System.Drawing.Point(546, 35)
        Me.L_ETIC_MARKA.Size = New System.Drawing.Size(260, 13)
        Me.L_ETIC_MARKA.AutoSize = True
        Me.L_ETIC_MARKA.Name = "L_ETIC_MARKA"
        Me.L_ETIC_MARKA.TabIndex = 5
        Me.L_ETIC_MARKA.Text = "E-Ticaret Marka"
        '
        'Tsayi11
        '
        Me.Tsayi11.Location = New System.Drawing.Point(381, 6)
        Me.Tsayi11.Size = New System.Drawing.Size(155, 21)
        Me.Tsayi11.BackColor = System.Drawing.Color.White
        Me.Tsayi11.Name = "Tsayi11"
        Me.Tsayi11.TabIndex = 1
        '
        'Label160
        '
        Me.Label160.Location = New System.Drawing.Point(546, 10)
        Me.Label160.Size = New System.Drawing.Size(260, 13)
        Me.Label160.AutoSize = True
        Me.Label160.Name = "Label160"
        Me.Label160.TabIndex = 3
        Me.Label160.Text = ""
        '
        'pnlEticaretFiyat
        '
        Me.pnlEticaretFiyat.Controls.Add(Me.LinkLabel3)
        Me.pnlEticaretFiyat.Controls.Add(Me.SimpleButton17)
        Me.pnlEticaretFiyat.Controls.Add(Me.SimpleButton20)
        Me.pnlEticaretFiyat.Location = New System.Drawing.Point(6, 501)
        Me.pnlEticaretFiyat.Size = New System.Drawing.Size(282, 77)
        Me.pnlEticaretFiyat.Name = "pnlEticaretFiyat"
        Me.pnlEticaretFiyat.TabIndex = 9
        '
        'LinkLabel3
        '
        Me.LinkLabel3.Location = New System.Drawing.Point(6, 46)
        Me.LinkLabel3.Size = New System.Drawing.Size(260, 13)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.TabIndex = 2
        Me.LinkLabel3.Text = ""
        '
        'B_HAREKET
        '
        Me.B_HAREKET.Location = New System.Drawing.Point(426, 6)
        Me.B_HAREKET.Size = New System.Drawing.Size(80, 30)
        Me.B_HAREKET.Name = "B_HAREKET"
        Me.B_HAREKET.TabIndex = 5
        Me.B_HAREKET.Text = "Hareketler"
        '
        'TabControl1
        '
        Me.TabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.TabPage0, Me.TabPage1, Me.TabPage2, Me.TabPage3, Me.TabPage4, Me.TabPage5, Me.TabPage6, Me.TabPage7, Me.TabPage8, Me.TabPage9, Me.TabPage12, Me.TabPage13, Me.TabPage14, Me.TabPage17, Me.TabPage18, Me.TabPage19, Me.TabPage20})
        Me.TabControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Location = New System.Drawing.Point(0, 98)
        Me.TabControl1.Size = New System.Drawing.Size(1000, 562)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.TabIndex = 18
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.TabControl3)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Size = New System.Drawing.Size(992, 536)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Text = "Hareketler"
        '
        'TabPage0
        '
        Me.TabPage0.Controls.Add(Me.TextBox53)
        Me.TabPage0.Controls.Add(Me.Button9)
        Me.TabPage0.Controls.Add(Me.TextBox58)
        Me.TabPage0.Controls.Add(Me.Button1)
        Me.TabPage0.Controls.Add(Me.GroupBox1)
        Me.TabPage0.Controls.Add(Me.GroupBox2)
        Me.TabPage0.Controls.Add(Me.GroupBox5)
        Me.TabPage0.Controls.Add(Me.L_DIG_KALAN)
        Me.TabPage0.Controls.Add(Me.GroupBox6)
        Me.TabPage0.Controls.Add(Me.GroupBox7)
        Me.TabPage0.Location = New System.Drawing.Point(4, 22)
        Me.TabPage0.Size = New System.Drawing.Size(992, 536)
        Me.TabPage0.Name = "TabPage0"
        Me.TabPage0.Text = "Genel"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox10)
        Me.TabPage1.Controls.Add(Me.GroupBox11)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.TextBox40)
        Me.TabPage1.Controls.Add(Me.L_Alternatif_Adi)
        Me.TabPage1.Controls.Add(Me.TextBox41)
        Me.TabPage1.Controls.Add(Me.L_BARKOD)
        Me.TabPage1.Controls.Add(Me.Button8)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.LinkLabel1)
        Me.TabPage1.Controls.Add(Me.L_GRUP1)
        Me.TabPage1.Controls.Add(Me.L_GRUP2)
        Me.TabPage1.Controls.Add(Me.ComboBox3)
        Me.TabPage1.Controls.Add(Me.B_FIYAT_BILGI)
        Me.TabPage1.Controls.Add(Me.Button10)
        Me.TabPage1.Controls.Add(Me.TextBox42)
        Me.TabPage1.Controls.Add(Me.L_BAR_TAS_DOSYA)
        Me.TabPage1.Controls.Add(Me.TextBox45)
        Me.TabPage1.Controls.Add(Me.L_BAR_BAS_ADET)
        Me.TabPage1.Controls.Add(Me.B_BARKOD_BAS)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Size = New System.Drawing.Size(992, 536)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Barkod / Etiket"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button13)
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.TabPage2.Controls.Add(Me.Label65)
        Me.TabPage2.Controls.Add(Me.L_MUH_ALIM)
        Me.TabPage2.Controls.Add(Me.L_MUH_SATIS)
        Me.TabPage2.Controls.Add(Me.L_MUH_SARF)
        Me.TabPage2.Controls.Add(Me.L_MUH_FIRE)
        Me.TabPage2.Controls.Add(Me.L_MUH_URGIR)
        Me.TabPage2.Controls.Add(Me.L_MUH_ALIADE)
        Me.TabPage2.Controls.Add(Me.L_MUH_SATIADE)
        Me.TabPage2.Controls.Add(Me.L_MUH_DIGERGIR)
        Me.TabPage2.Controls.Add(Me.TextBox50)
        Me.TabPage2.Controls.Add(Me.TextBox49)
        Me.TabPage2.Controls.Add(Me.TextBox51)
        Me.TabPage2.Controls.Add(Me.TextBox52)
        Me.TabPage2.Controls.Add(Me.TextBox54)
        Me.TabPage2.Controls.Add(Me.TextBox55)
        Me.TabPage2.Controls.Add(Me.TextBox56)
        Me.TabPage2.Controls.Add(Me.TextBox57)
        Me.TabPage2.Controls.Add(Me.Button14)
        Me.TabPage2.Controls.Add(Me.Button15)
        Me.TabPage2.Controls.Add(Me.Button16)
        Me.TabPage2.Controls.Add(Me.Button17)
        Me.TabPage2.Controls.Add(Me.Button19)
        Me.TabPage2.Controls.Add(Me.Button20)
        Me.TabPage2.Controls.Add(Me.Button21)
        Me.TabPage2.Controls.Add(Me.Button22)
        Me.TabPage2.Controls.Add(Me.Button26)
        Me.TabPage2.Controls.Add(Me.L_H_TARIH_ARALIK)
        Me.TabPage2.Controls.Add(Me.TextBox61)
        Me.TabPage2.Controls.Add(Me.TextBox62)
        Me.TabPage2.Controls.Add(Me.L_H_CARI_KOD)
        Me.TabPage2.Controls.Add(Me.TextBox63)
        Me.TabPage2.Controls.Add(Me.Button30)
        Me.TabPage2.Controls.Add(Me.Label81)
        Me.TabPage2.Controls.Add(Me.Label82)
        Me.TabPage2.Controls.Add(Me.L_EK_BARKOD)
        Me.TabPage2.Controls.Add(Me.TextBox64)
        Me.TabPage2.Controls.Add(Me.Button31)
        Me.TabPage2.Controls.Add(Me.Button32)
        Me.TabPage2.Controls.Add(Me.TextBox65)
        Me.TabPage2.Controls.Add(Me.TextBox66)
        Me.TabPage2.Controls.Add(Me.Button33)
        Me.TabPage2.Controls.Add(Me.Button34)
        Me.TabPage2.Controls.Add(Me.Button35)
        Me.TabPage2.Controls.Add(Me.Button36)
        Me.TabPage2.Controls.Add(Me.B_MUH_HESAP)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Size = New System.Drawing.Size(992, 536)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Muhasebe"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox14)
        Me.TabPage3.Controls.Add(Me.TabControl2)
        Me.TabPage3.Controls.Add(Me.B_LISTE)
        Me.TabPage3.Controls.Add(Me.L_DIG_SEC_DEPO)
        Me.TabPage3.Controls.Add(Me.Label93)
        Me.TabPage3.Controls.Add(Me.B_KOPYALA)
        Me.TabPage3.Controls.Add(Me.B_YAPISTIR)
        Me.TabPage3.Controls.Add(Me.Label94)
        Me.TabPage3.Controls.Add(Me.TextBox73)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Size = New System.Drawing.Size(992, 536)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "Özel Fiyatlar"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox4)
        Me.TabPage4.Controls.Add(Me.GroupBox13)
        Me.TabPage4.Controls.Add(Me.L_ETIC_KRESIM)
        Me.TabPage4.Controls.Add(Me.L_ETIC_BRESIM)
        Me.TabPage4.Controls.Add(Me.L_ETIC_PESFIYAT)
        Me.TabPage4.Controls.Add(Me.L_ETIC_VADEFIYAT)
        Me.TabPage4.Controls.Add(Me.Panel13)
        Me.TabPage4.Controls.Add(Me.L_ETIC_MODEL)
        Me.TabPage4.Controls.Add(Me.L_ETIC_MARKA)
        Me.TabPage4.Controls.Add(Me.pnlEticaretFiyat)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Size = New System.Drawing.Size(992, 536)
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "E-Ticaret"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.L_H_DEPO_SEC)
        Me.TabPage5.Controls.Add(Me.ComboBox14)
        Me.TabPage5.Controls.Add(Me.L_DIG_SAY_SONUC)
        Me.TabPage5.Controls.Add(Me.TextBox74)
        Me.TabPage5.Controls.Add(Me.ComboBox15)
        Me.TabPage5.Controls.Add(Me.B_ISLEM_GERCEK)
        Me.TabPage5.Controls.Add(Me.C_BARKOD)
        Me.TabPage5.Controls.Add(Me.B_DETAY_GOR)
        Me.TabPage5.Controls.Add(Me.L_RAF_YERI)
        Me.TabPage5.Controls.Add(Me.TextBox79)
        Me.TabPage5.Controls.Add(Me.L_GRUP5)
        Me.TabPage5.Controls.Add(Me.L_GRUP6)
        Me.TabPage5.Controls.Add(Me.TextBox81)
        Me.TabPage5.Controls.Add(Me.TextBox82)
        Me.TabPage5.Controls.Add(Me.L_BAR_KOP_SAY)
        Me.TabPage5.Controls.Add(Me.TextBox83)
        Me.TabPage5.Controls.Add(Me.ComboBox16)
        Me.TabPage5.Controls.Add(Me.ComboBox17)
        Me.TabPage5.Controls.Add(Me.ComboBox16_1)
        Me.TabPage5.Controls.Add(Me.ComboBox17_1)
        Me.TabPage5.Controls.Add(Me.TextBox43)
        Me.TabPage5.Controls.Add(Me.TextBox44)
        Me.TabPage5.Controls.Add(Me.TextBox76)
        Me.TabPage5.Controls.Add(Me.L_EXT_POS_KISIM)
        Me.TabPage5.Controls.Add(Me.TextBox75)
        Me.TabPage5.Controls.Add(Me.L_EXT_TERAZI)
        Me.TabPage5.Controls.Add(Me.Button25)
        Me.TabPage5.Controls.Add(Me.Label78)
        Me.TabPage5.Controls.Add(Me.TextBox60)
        Me.TabPage5.Controls.Add(Me.L_EXT_OTV_KOD)
        Me.TabPage5.Controls.Add(Me.L_GRUP3)
        Me.TabPage5.Controls.Add(Me.L_GRUP4)
        Me.TabPage5.Controls.Add(Me.ComboBox20)
        Me.TabPage5.Controls.Add(Me.ComboBox20_1)
        Me.TabPage5.Controls.Add(Me.Panel1)
        Me.TabPage5.Controls.Add(Me.Panel2)
        Me.TabPage5.Controls.Add(Me.Panel3)
        Me.TabPage5.Controls.Add(Me.Panel4)
        Me.TabPage5.Controls.Add(Me.GroupBox8)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Size = New System.Drawing.Size(992, 536)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Text = "Ek Bilgiler"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox15)
        Me.TabPage6.Controls.Add(Me.GroupBox16)
        Me.TabPage6.Controls.Add(Me.Label18)
        Me.TabPage6.Controls.Add(Me.Label23)
        Me.TabPage6.Controls.Add(Me.Label25)
        Me.TabPage6.Controls.Add(Me.Button11)
        Me.TabPage6.Controls.Add(Me.Button18)
        Me.TabPage6.Controls.Add(Me.Label26)
        Me.TabPage6.Controls.Add(Me.Tsayi8)
        Me.TabPage6.Controls.Add(Me.Tsayi7)
        Me.TabPage6.Controls.Add(Me.Tsayi6)
        Me.TabPage6.Controls.Add(Me.Tsayi5)
        Me.TabPage6.Controls.Add(Me.Tsayi4)
        Me.TabPage6.Controls.Add(Me.Tsayi3)
        Me.TabPage6.Controls.Add(Me.Label50)
        Me.TabPage6.Controls.Add(Me.Label49)
        Me.TabPage6.Controls.Add(Me.Label47)
        Me.TabPage6.Controls.Add(Me.Label46)
        Me.TabPage6.Controls.Add(Me.Label43)
        Me.TabPage6.Controls.Add(Me.Button65)
        Me.TabPage6.Controls.Add(Me.Button64)
        Me.TabPage6.Controls.Add(Me.Button27)
        Me.TabPage6.Controls.Add(Me.CheckBox3)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Size = New System.Drawing.Size(992, 536)
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Text = "Açıklamalar"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Button28)
        Me.TabPage8.Controls.Add(Me.Button29)
        Me.TabPage8.Controls.Add(Me.CheckBox_Int_Aktif)
        Me.TabPage8.Controls.Add(Me.PictureBox4)
        Me.TabPage8.Controls.Add(Me.PictureBox3)
        Me.TabPage8.Controls.Add(Me.EKKON)
        Me.TabPage8.Controls.Add(Me.ERESIM)
        Me.TabPage8.Controls.Add(Me.CheckBox5)
        Me.TabPage8.Controls.Add(Me.Button37)
        Me.TabPage8.Controls.Add(Me.GroupBox17)
        Me.TabPage8.Controls.Add(Me.SimpleButton1)
        Me.TabPage8.Controls.Add(Me.SimpleButton2)
        Me.TabPage8.Controls.Add(Me.DG3)
        Me.TabPage8.Controls.Add(Me.Label83)
        Me.TabPage8.Controls.Add(Me.SimpleButton3)
        Me.TabPage8.Controls.Add(Me.SimpleButton4)
        Me.TabPage8.Controls.Add(Me.B_BOYGRUP)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Size = New System.Drawing.Size(992, 536)
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Text = "Sayfa 8"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Label59)
        Me.TabPage9.Controls.Add(Me.CheckBox12)
        Me.TabPage9.Controls.Add(Me.Label17)
        Me.TabPage9.Controls.Add(Me.Label12)
        Me.TabPage9.Controls.Add(Me.SimpleButton5)
        Me.TabPage9.Controls.Add(Me.TextBox77)
        Me.TabPage9.Controls.Add(Me.Tsayi10)
        Me.TabPage9.Controls.Add(Me.Label19)
        Me.TabPage9.Controls.Add(Me.Tsayi9)
        Me.TabPage9.Controls.Add(Me.CheckBox15)
        Me.TabPage9.Controls.Add(Me.CheckBox14)
        Me.TabPage9.Controls.Add(Me.CheckBox13)
        Me.TabPage9.Controls.Add(Me.Panel5)
        Me.TabPage9.Controls.Add(Me.Panel6)
        Me.TabPage9.Controls.Add(Me.GroupBox19)
        Me.TabPage9.Controls.Add(Me.GroupBox18)
        Me.TabPage9.Controls.Add(Me.Panel7)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Size = New System.Drawing.Size(992, 536)
        Me.TabPage9.AutoScroll = True
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Text = "Sayfa 9"
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.C_BARKOD2BRM)
        Me.TabPage13.Controls.Add(Me.C_BARKOD1BRM)
        Me.TabPage13.Controls.Add(Me.ComboBox28)
        Me.TabPage13.Controls.Add(Me.PNL_YazarYayin)
        Me.TabPage13.Controls.Add(Me.Label119)
        Me.TabPage13.Controls.Add(Me.Label120)
        Me.TabPage13.Controls.Add(Me.Label121)
        Me.TabPage13.Controls.Add(Me.Label122)
        Me.TabPage13.Controls.Add(Me.Label123)
        Me.TabPage13.Controls.Add(Me.SimpleButton15)
        Me.TabPage13.Controls.Add(Me.SimpleButton16)
        Me.TabPage13.Controls.Add(Me.Label124)
        Me.TabPage13.Controls.Add(Me.Label125)
        Me.TabPage13.Controls.Add(Me.TextBox78)
        Me.TabPage13.Controls.Add(Me.TextBox80)
        Me.TabPage13.Controls.Add(Me.TNsayi9)
        Me.TabPage13.Controls.Add(Me.TNsayi8)
        Me.TabPage13.Controls.Add(Me.Label126)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Size = New System.Drawing.Size(992, 536)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Text = "Sayfa 13"
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.XGrid5)
        Me.TabPage14.Controls.Add(Me.Panel14)
        Me.TabPage14.Controls.Add(Me.CB_DipDov)
        Me.TabPage14.Controls.Add(Me.RB_BarkodEk)
        Me.TabPage14.Controls.Add(Me.CB_EkBarkod)
        Me.TabPage14.Controls.Add(Me.RB_Barkod2)
        Me.TabPage14.Controls.Add(Me.RB_Barkod1)
        Me.TabPage14.Controls.Add(Me.RB_Barkod)
        Me.TabPage14.Controls.Add(Me.Label130)
        Me.TabPage14.Controls.Add(Me.Label129)
        Me.TabPage14.Controls.Add(Me.Label127)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Size = New System.Drawing.Size(992, 536)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Text = "Miktarlar"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Panel8)
        Me.TabPage12.Controls.Add(Me.Tmetin6)
        Me.TabPage12.Controls.Add(Me.Tmetin5)
        Me.TabPage12.Controls.Add(Me.Tmetin4)
        Me.TabPage12.Controls.Add(Me.Tmetin3)
        Me.TabPage12.Controls.Add(Me.Label97)
        Me.TabPage12.Controls.Add(Me.Label98)
        Me.TabPage12.Controls.Add(Me.Label99)
        Me.TabPage12.Controls.Add(Me.Label100)
        Me.TabPage12.Controls.Add(Me.Label101)
        Me.TabPage12.Controls.Add(Me.Label96)
        Me.TabPage12.Controls.Add(Me.Label95)
        Me.TabPage12.Controls.Add(Me.Label92)
        Me.TabPage12.Controls.Add(Me.Label91)
        Me.TabPage12.Controls.Add(Me.Label63)
        Me.TabPage12.Controls.Add(Me.Label109)
        Me.TabPage12.Controls.Add(Me.Label108)
        Me.TabPage12.Controls.Add(Me.Label107)
        Me.TabPage12.Controls.Add(Me.Label106)
        Me.TabPage12.Controls.Add(Me.Label105)
        Me.TabPage12.Controls.Add(Me.Label104)
        Me.TabPage12.Controls.Add(Me.Label103)
        Me.TabPage12.Controls.Add(Me.Label102)
        Me.TabPage12.Controls.Add(Me.Label110)
        Me.TabPage12.Controls.Add(Me.TNsayi2)
        Me.TabPage12.Controls.Add(Me.TNsayi7)
        Me.TabPage12.Controls.Add(Me.TNsayi6)
        Me.TabPage12.Controls.Add(Me.TNsayi5)
        Me.TabPage12.Controls.Add(Me.TNsayi4)
        Me.TabPage12.Controls.Add(Me.TNsayi3)
        Me.TabPage12.Controls.Add(Me.hf_6)
        Me.TabPage12.Controls.Add(Me.hf_5)
        Me.TabPage12.Controls.Add(Me.hf_4)
        Me.TabPage12.Controls.Add(Me.hf_3)
        Me.TabPage12.Controls.Add(Me.hf_2)
        Me.TabPage12.Controls.Add(Me.hf_1)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Size = New System.Drawing.Size(992, 536)
        Me.TabPage12.AutoScroll = True
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Text = "Hızlı Fiyatlar"
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.XGrid6)
        Me.TabPage17.Controls.Add(Me.Panel9)
        Me.TabPage17.Controls.Add(Me.Panel10)
        Me.TabPage17.Location = New System.Drawing.Point(4, 22)
        Me.TabPage17.Size = New System.Drawing.Size(992, 536)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Text = "Sayfa 17"
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.PNL_Grup7)
        Me.TabPage18.Controls.Add(Me.Label149)
        Me.TabPage18.Controls.Add(Me.Panel11)
        Me.TabPage18.Controls.Add(Me.Panel12)
        Me.TabPage18.Controls.Add(Me.Panel15)
        Me.TabPage18.Controls.Add(Me.ComboBox18)
        Me.TabPage18.Controls.Add(Me.Tsayi11)
        Me.TabPage18.Controls.Add(Me.Label160)
        Me.TabPage18.Location = New System.Drawing.Point(4, 22)
        Me.TabPage18.Size = New System.Drawing.Size(992, 536)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Text = "Sayfa 18"
        '
        'TabPage19
        '
        Me.TabPage19.Controls.Add(Me.Tb_SipTar1)
        Me.TabPage19.Controls.Add(Me.Label131)
        Me.TabPage19.Controls.Add(Me.Label132)
        Me.TabPage19.Controls.Add(Me.Label133)
        Me.TabPage19.Controls.Add(Me.Txt_SipCari)
        Me.TabPage19.Controls.Add(Me.SimpleButton24)
        Me.TabPage19.Controls.Add(Me.Lbl_SipCari)
        Me.TabPage19.Controls.Add(Me.CB_SipTur)
        Me.TabPage19.Controls.Add(Me.Label135)
        Me.TabPage19.Controls.Add(Me.CB_SipDurum)
        Me.TabPage19.Controls.Add(Me.Label136)
        Me.TabPage19.Controls.Add(Me.SimpleButton25)
        Me.TabPage19.Controls.Add(Me.XGrid7)
        Me.TabPage19.Controls.Add(Me.Tb_SipTar2)
        Me.TabPage19.Location = New System.Drawing.Point(4, 22)
        Me.TabPage19.Size = New System.Drawing.Size(992, 536)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Text = "Siparişler"
        '
        'SimpleButton17
        '
        Me.SimpleButton17.Location = New System.Drawing.Point(6, 6)
        Me.SimpleButton17.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton17.Name = "SimpleButton17"
        Me.SimpleButton17.TabIndex = 0
        Me.SimpleButton17.Text = "..."
        '
        'SimpleButton20
        '
        Me.SimpleButton20.Location = New System.Drawing.Point(112, 6)
        Me.SimpleButton20.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton20.Name = "SimpleButton20"
        Me.SimpleButton20.TabIndex = 1
        Me.SimpleButton20.Text = "..."
        '
        'STOK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 660)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.B_HAREKET)
        Me.Controls.Add(Me.B_RAPOR)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.L_STOK_TURU)
        Me.Controls.Add(Me.B_YENI)
        Me.Controls.Add(Me.B_CIK)
        Me.Controls.Add(Me.B_ARA)
        Me.Controls.Add(Me.B_SIL)
        Me.Controls.Add(Me.B_KAYIT)
        Me.Controls.Add(Me.K_ID)
        Me.Controls.Add(Me.KKON)
        Me.Controls.Add(Me.L_Kod)
        Me.Controls.Add(Me.L_Adi)
        Me.Controls.Add(Me.L_ANA_BIRIM)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.B_BUL)
        Me.Controls.Add(Me.TextBox1)
        Me.KeyPreview = True
        Me.Name = "STOK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stok Kartı"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage16.ResumeLayout(False)
        Me.PNL_YazarYayin.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.PNL_Grup7.ResumeLayout(False)
        Me.TabPage20.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.pnlEticaretFiyat.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage0.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage17.ResumeLayout(False)
        Me.TabPage18.ResumeLayout(False)
        Me.TabPage19.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents B_BUL As DevExpress.XtraEditors.SimpleButton
    Public WithEvents SimpleButton17 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents SimpleButton20 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents TextBox53 As System.Windows.Forms.TextBox
    Public WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents TextBox58 As System.Windows.Forms.TextBox
End Class
