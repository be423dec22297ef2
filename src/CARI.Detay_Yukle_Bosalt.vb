' Fills the account card's lookup combos and its detail grids, reads and writes the identity
' (kimlik) row, and resets the whole card to blank defaults. The grid loaders ozeltarih,
' bankahesap and calisan all filter by Val(K_ID.Text). Each refills a form-level DataTable
' (tbl_ozelgun, tbl_banka or tbl_eleman), binds it to DG2, DG4 or DG1, and adds one empty row when
' nothing is found. kimlik_bul moves one kimlik row into the identity boxes, and kimlik_gun writes
' those boxes back, falling back to kimlik_ekle. BOSALT clears the same tables and boxes, so it
' shares that state with the loaders.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraGrid.Views.Base
Imports eyaz
Partial Public Class CARI
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Each ozelguntan row becomes an item with a_id as its value and a_adi as its display text, in
  ''' name order, through LCD_doldur.
  ''' </summary>
  Sub ozelgun_yukle(ByRef cb As ComboBox)
    Dim tablo As New DataTable : Dim sqlcumle As String = ""
    sqlcumle = "SELECT a_id, a_adi"
    sqlcumle = sqlcumle & " FROM " & EYAZ.KUL.tfrm & "ozelguntan"
    sqlcumle = sqlcumle & " ORDER BY a_adi"
    tablo = SQL_TABLO(sqlcumle, "T")
    LCD_doldur(tablo, "a_id", "a_adi", cb)
  End Sub

  ''' <summary>
  ''' ComboBox10's members are set before binding. When tbl_doviz is empty the DataSource is not
  ''' touched, so any earlier binding stays. tbl_doviz is named without the KUL.tfrm prefix that the
  ''' other tables here use.
  ''' </summary>
  Sub doviz_yukle()
    Dim sqlcumle As String = "" : Dim tablo As New DataTable
    sqlcumle = ""
    sqlcumle = "SELECT a_id, a_kod, a_adi"
    sqlcumle = sqlcumle & " FROM tbl_doviz "
    tablo = SQL_TABLO(sqlcumle, "T")
    ComboBox10.ValueMember = "a_id"
    ComboBox10.DisplayMember = "a_adi"
    If tablo.Rows.Count > 0 Then
      ComboBox10.DataSource = tablo
    End If
  End Sub

  'Sorumlu Bul
  Sub personel_yukle(ByRef cb As ComboBox)
    ' Only personnel whose a_statu equals EYAZ.XL_Aktif are listed. Item 0 is an empty string and
    ' is the one selected at the end. Every other item is the name passed through Yasla with width
    ' 200 and "SOL", followed directly by the numeric a_id, so the items are plain text with no
    ' separate value.
    Dim sqlcumle As String
    Dim tablo As New DataTable : Dim i As Long = 0
    sqlcumle = ""
    sqlcumle = "SELECT a_id, a_adi"
    sqlcumle = sqlcumle & " FROM " & EYAZ.KUL.tfrm & "personel"
    sqlcumle = sqlcumle & " WHERE a_statu = N'" & EYAZ.XL_Aktif & "'"
    sqlcumle = sqlcumle & " ORDER BY a_adi"
    tablo = SQL_TABLO(sqlcumle, "T")
    cb.Items.Clear() : cb.Items.Add("")
    For i = 0 To tablo.Rows.Count - 1
      cb.Items.Add(Yasla(NULA(tablo, i, "a_adi"), 200, "SOL") & NULN(tablo, i, "a_id"))
    Next
    cb.SelectedIndex = 0
  End Sub

  ''' <summary>
  ''' Looks up the kimlik row for this id and tur. Rows.Count is used as a Boolean, so any nonzero
  ''' count fills the boxes from row 0. With no row, the boxes are emptied, the birth date control
  ''' gets the mask "__.__.____" and the issue date box gets today's date, the same defaults BOSALT
  ''' uses.
  ''' </summary>
  Sub kimlik_bul(id As Long, tur As Integer)
    Dim ssql As String = "" : Dim tablo As New DataTable
    Dim ifade As String = "a_id, a_tur, a_tckimlik, a_serino, a_baba, a_ana, a_dogyer, a_dogtar, a_kangr, a_dini, a_uyruk, a_ili, a_ilce, a_mahalle, a_cilt, a_aile, a_kutuk, a_cuzdan, a_veryer, a_versebeb, a_vertar, a_oncekisoy, a_kayitno"
    ssql = ""
    ssql = "Select " & ifade & ""
    ssql = ssql & " From " & EYAZ.KUL.tfrm & "kimlik"
    ssql = ssql & " Where a_id = " & id & " AND a_tur = " & tur & ""
    tablo = SQL_TABLO(ssql, "T")
    If tablo.Rows.Count Then
      TextBox47.Text = Trim(NULA(tablo, 0, "a_tckimlik"))
      TextBox49.Text = Trim(NULA(tablo, 0, "a_serino"))
      TextBox50.Text = Trim(NULA(tablo, 0, "a_baba"))
      TextBox48.Text = Trim(NULA(tablo, 0, "a_ana"))
      TextBox46.Text = Trim(NULA(tablo, 0, "a_dogyer"))
      ' The birth date goes through the TbTarih5 control's Deger_Ata, while the issue date below
      ' is written as KTAR text into a plain TextBox.
      TbTarih5.Deger_Ata(TTAR.KTAR(Trim(NULA(tablo, 0, "a_dogtar"))))
      TextBox44.Text = Trim(NULA(tablo, 0, "a_kangr"))
      TextBox43.Text = Trim(NULA(tablo, 0, "a_dini"))
      TextBox42.Text = Trim(NULA(tablo, 0, "a_uyruk"))
      TextBox39.Text = Trim(NULA(tablo, 0, "a_ili"))
      TextBox40.Text = Trim(NULA(tablo, 0, "a_ilce"))
      TextBox41.Text = Trim(NULA(tablo, 0, "a_mahalle"))
      TextBox38.Text = Trim(NULA(tablo, 0, "a_cilt"))
      TextBox37.Text = Trim(NULA(tablo, 0, "a_aile"))
      TextBox36.Text = Trim(NULA(tablo, 0, "a_cuzdan"))
      TextBox35.Text = Trim(NULA(tablo, 0, "a_veryer"))
      TextBox34.Text = Trim(NULA(tablo, 0, "a_versebeb"))
      TextBox33.Text = TTAR.KTAR(Trim(NULA(tablo, 0, "a_vertar")))
    Else
      TextBox47.Text = ""
      TextBox49.Text = ""
      TextBox50.Text = ""
      TextBox48.Text = ""
      TextBox46.Text = ""
      TbTarih5.TextBox1.Text = "__.__.____"
      TextBox44.Text = ""
      TextBox43.Text = ""
      TextBox42.Text = ""
      TextBox39.Text = ""
      TextBox40.Text = ""
      TextBox41.Text = ""
      TextBox38.Text = ""
      TextBox37.Text = ""
      TextBox36.Text = ""
      TextBox35.Text = ""
      TextBox34.Text = ""
      TextBox33.Text = TTAR.KTAR(Now.Date.ToShortDateString)
    End If
  End Sub

  ''' <summary>
  ''' Builds an INSERT ... SELECT of literal values. Text boxes pass through TIRNAK_TEM before being
  ''' placed inside N'...'. Both the creation and the modification fields get the current user code
  ''' and the current date and short time.
  ''' </summary>
  Sub kimlik_ekle(id As Long, tur As Integer)
    Dim ssql As String = "" : Dim ifade As String = "a_id, a_tur, a_tckimlik, a_serino, a_baba, a_ana, a_dogyer, a_dogtar, a_kangr, a_dini, a_uyruk, a_ili, a_ilce, a_mahalle, a_cilt, a_aile, a_cuzdan, a_veryer, a_versebeb, a_vertar, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"
    ssql = ""
    ssql = "INSERT INTO " & EYAZ.KUL.tfrm & "kimlik (" & ifade & ")"
    ssql = ssql & " Select " & id & " as a_id,"
    ssql = ssql & " " & tur & " as a_tur,"
    ssql = ssql & " N'" & TIRNAK_TEM(TextBox47.Text) & "' as a_tckimlik,"
    ssql = ssql & " N'" & TIRNAK_TEM(TextBox49.Text) & "' as a_serino,"
    ssql = ssql & " N'" & TIRNAK_TEM(TextBox50.Text) & "' as a_baba,"
    ssql = ssql & " N'" & TIRNAK_TEM(TextBox48.Text) & "' as a_ana,"
    ssql = ssql & " N'" & TIRNAK_TEM(TextBox46.Text) & "' as a_dogyer,"
    ' Deger_Oku's return is placed without quotes, so it goes into the statement as SQL text
    ' exactly as returned.
    ssql = ssql & "   " & TbTarih5.Deger_Oku() & "  as a_dogtar,"
    ssql = ssql & " N'" & TIRNAK_TEM(TextBox44.Text) & "' as a_kangr,"
    ssql = ssql & " N'" & TIRNAK_TEM(TextBox43.Text) & "' as a_dini,"
    ssql = ssql & " N'" & TIRNAK_TEM(TextBox42.Text) & "' as a_uyruk,"
    ssql = ssql & " N'" & TIRNAK_TEM(TextBox39.Text) & "' as a_ili,"
    ssql = ssql & " N'" & TIRNAK_TEM(TextBox40.Text) & "' as a_ilce,"
    ssql = ssql & " N'" & TIRNAK_TEM(TextBox41.Text) & "' as a_mahalle,"
    ssql = ssql & " N'" & TIRNAK_TEM(TextBox38.Text) & "' as a_cilt,"
    ssql = ssql & " N'" & TIRNAK_TEM(TextBox37.Text) & "' as a_aile,"
    ssql = ssql & " N'" & TIRNAK_TEM(TextBox36.Text) & "' as a_cuzdan,"
    ssql = ssql & " N'" & TIRNAK_TEM(TextBox35.Text) & "' as a_veryer,"
    ssql = ssql & " N'" & TIRNAK_TEM(TextBox34.Text) & "' as a_versebeb,"
    ' The issue date box is converted with TTAR.TR2UK but is not passed through TIRNAK_TEM.
    ssql = ssql & " N'" & TTAR.TR2UK(TextBox33.Text) & "' as a_vertar,"
    ssql = ssql & " N'" & KUL.KOD & "' as a_cuser,"
    ssql = ssql & " N'" & TTAR.TR2UK(Now.ToShortDateString) & "' as a_cdate,"
    ssql = ssql & " N'" & Now.ToShortTimeString & "' as a_ctime,"
    ssql = ssql & " N'" & KUL.KOD & "' as a_muser,"
    ssql = ssql & " N'" & TTAR.TR2UK(Now.ToShortDateString) & "' as a_mdate,"
    ssql = ssql & " N'" & Now.ToShortTimeString & "' as a_mtime"
    SQL_KOS(ssql)
  End Sub

  ''' <summary>
  ''' Updates the kimlik row for this id and tur from the same boxes that kimlik_bul fills. The
  ''' creation fields are left as they were; only a_muser, a_mdate and a_mtime change.
  ''' </summary>
  Sub kimlik_gun(id As Long, tur As Integer)
    Dim sqlcumle As String = ""
    sqlcumle = "UPDATE " & EYAZ.KUL.tfrm & "kimlik SET a_tckimlik = N'" & TIRNAK_TEM(TextBox47.Text) & "',"
    sqlcumle = sqlcumle & " a_serino = N'" & TIRNAK_TEM(TextBox49.Text) & "',"
    sqlcumle = sqlcumle & " a_baba = N'" & TIRNAK_TEM(TextBox50.Text) & "',"
    sqlcumle = sqlcumle & " a_ana = N'" & TIRNAK_TEM(TextBox48.Text) & "',"
    sqlcumle = sqlcumle & " a_dogyer = N'" & TIRNAK_TEM(TextBox46.Text) & "',"
    sqlcumle = sqlcumle & " a_dogtar =  " & TbTarih5.Deger_Oku() & " ,"
    sqlcumle = sqlcumle & " a_kangr = N'" & TIRNAK_TEM(TextBox44.Text) & "',"
    sqlcumle = sqlcumle & " a_dini = N'" & TIRNAK_TEM(TextBox43.Text) & "',"
    sqlcumle = sqlcumle & " a_uyruk = N'" & TIRNAK_TEM(TextBox42.Text) & "',"
    sqlcumle = sqlcumle & " a_ili = N'" & TIRNAK_TEM(TextBox39.Text) & "',"
    sqlcumle = sqlcumle & " a_ilce = N'" & TIRNAK_TEM(TextBox40.Text) & "',"
    sqlcumle = sqlcumle & " a_mahalle = N'" & TIRNAK_TEM(TextBox41.Text) & "',"
    sqlcumle = sqlcumle & " a_cilt = N'" & TIRNAK_TEM(TextBox38.Text) & "',"
    sqlcumle = sqlcumle & " a_aile = N'" & TIRNAK_TEM(TextBox37.Text) & "',"
    sqlcumle = sqlcumle & " a_cuzdan = N'" & TIRNAK_TEM(TextBox36.Text) & "',"
    sqlcumle = sqlcumle & " a_veryer = N'" & TIRNAK_TEM(TextBox35.Text) & "',"
    sqlcumle = sqlcumle & " a_versebeb = N'" & TIRNAK_TEM(TextBox34.Text) & "',"
    sqlcumle = sqlcumle & " a_vertar = N'" & TTAR.TR2UK(TextBox33.Text) & "',"
    sqlcumle = sqlcumle & " a_muser = N'" & KUL.KOD & "',"
    sqlcumle = sqlcumle & " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
    sqlcumle = sqlcumle & " a_mtime = N'" & Now.ToShortTimeString & "'"
    sqlcumle = sqlcumle & " WHERE a_id=" & id & " and a_tur = " & tur & ""
    ' When SQL_KOS returns False, the same values are written as a new row through kimlik_ekle, so
    ' one call serves both editing and the first save.
    If SQL_KOS(sqlcumle) = False Then Call kimlik_ekle(id, tur)
  End Sub

  'ÖZEL TARİHLER
  Sub ozeltarih()
    ' Hides DG2 and calls FARE(Me, 1) while loading, then rebinds the grid, shows it again and
    ' calls FARE(Me) at the end.
    Dim Tablo As New DataTable : Dim sayac As Long = 0
    Dim satir As DataRow : Dim a As Long : Dim sqlcumle As String = ""
    DG2.Visible = False
    sqlcumle = ""
    sqlcumle = "SELECT a_mus_id, a_sira, a_aciklama, a_not, a_tarih, a_gun, a_ay, a_yil, a_uyari, a_tip"
    sqlcumle = sqlcumle & " FROM " & EYAZ.KUL.tfrm & "ozelgun "
    sqlcumle = sqlcumle & " WHERE a_mus_id=" & Val(K_ID.Text) & ";"
    FARE(Me, 1)
    Tablo = SQL_TABLO(sqlcumle, "T")
    tbl_ozelgun.Clear()
    a = 0
    For sayac = 0 To Tablo.Rows.Count - 1

      a += 1
      satir = tbl_ozelgun.NewRow

      satir("a_tarih") = NULA(Tablo, sayac, "a_tarih")
      satir("a_aciklama") = NULA(Tablo, sayac, "a_aciklama")
      satir("a_not") = NULA(Tablo, sayac, "a_not")
      satir("a_tip") = NULA(Tablo, sayac, "a_tip")

      tbl_ozelgun.Rows.Add(satir)

    Next

    ' When the account has no rows, one row dated TTAR.TARIH with empty texts is added, so DG2
    ' always shows at least one row.
    If a = 0 Then
      satir = tbl_ozelgun.NewRow
      satir("a_tarih") = TTAR.TARIH
      satir("a_aciklama") = ""
      satir("a_not") = ""
      satir("a_tip") = ""
      tbl_ozelgun.Rows.Add(satir)
    End If
    DG2.DataSource = tbl_ozelgun
    DG2.Visible = True
    FARE(Me)
  End Sub

  'BANKA HESAP
  Sub bankahesap()
    ' Follows the same pattern as ozeltarih, for carbanka. DG4 is hidden during the load and rows
    ' are copied field by field into tbl_banka. When the account has none, one row of empty
    ' strings is added; sayac counts the rows copied.
    Dim Tablo As New DataTable
    Dim sayac As Long
    Dim satir As DataRow
    Dim a As Long = 0
    Dim sqlcumle As String = ""
    sqlcumle = ""
    sqlcumle = "SELECT a_mus_id, a_sira, a_bankaadi, a_subekod, a_subeadi, a_hesapno, a_hesapadi, a_aciklama, a_iban"
    sqlcumle = sqlcumle & " FROM " & EYAZ.KUL.tfrm & "carbanka"
    sqlcumle = sqlcumle & " WHERE a_mus_id=" & Val(K_ID.Text) & ""
    DG4.Visible = False
    FARE(Me, 1)
    Tablo = SQL_TABLO(sqlcumle, "T")
    tbl_banka.Clear()
    sayac = 0
    For a = 0 To Tablo.Rows.Count - 1
      sayac += 1
      satir = tbl_banka.NewRow
      satir("a_bankaadi") = NULA(Tablo, a, "a_bankaadi")
      satir("a_subekod") = NULA(Tablo, a, "a_subekod")
      satir("a_subeadi") = NULA(Tablo, a, "a_subeadi")
      satir("a_hesapno") = NULA(Tablo, a, "a_hesapno")
      satir("a_hesapadi") = NULA(Tablo, a, "a_hesapadi")
      satir("a_aciklama") = NULA(Tablo, a, "a_aciklama")
      satir("a_iban") = NULA(Tablo, a, "a_iban")
      tbl_banka.Rows.Add(satir)
    Next
    If sayac = 0 Then
      satir = tbl_banka.NewRow
      satir("a_bankaadi") = ""
      satir("a_subekod") = ""
      satir("a_subeadi") = ""
      satir("a_hesapno") = ""
      satir("a_hesapadi") = ""
      satir("a_aciklama") = ""
      satir("a_iban") = ""
      tbl_banka.Rows.Add(satir)
    End If
    DG4.DataSource = tbl_banka
    DG4.Visible = True
    FARE(Me)
  End Sub

  'ÇALIŞAN İLİŞKİLERİ
  Sub calisan()
    ' Follows the same pattern for calisan, into tbl_eleman and DG1. The placeholder row's a_adi
    ' is four spaces rather than an empty string.
    Dim Tablo As New DataTable : Dim sqlcumle As String = ""
    sqlcumle = ""
    sqlcumle = "SELECT a_mus_id, a_sira, a_adi, a_gorevi, a_birim, a_tel1, a_tel2, a_email"
    sqlcumle = sqlcumle & " FROM " & EYAZ.KUL.tfrm & "calisan"
    sqlcumle = sqlcumle & " WHERE a_mus_id=" & Val(K_ID.Text) & ""
    DG1.Visible = False
    Dim sayac As Long = 0 : Dim satir As DataRow : Dim a As Long
    FARE(Me, 1)
    Tablo = SQL_TABLO(sqlcumle, "T")
    tbl_eleman.Clear()
    For a = 0 To Tablo.Rows.Count - 1
      sayac += 1
      satir = tbl_eleman.NewRow
      satir("a_adi") = NULA(Tablo, a, "a_adi")
      satir("a_gorevi") = NULA(Tablo, a, "a_gorevi")
      satir("a_birim") = NULA(Tablo, a, "a_birim")
      satir("a_tel1") = NULA(Tablo, a, "a_tel1")
      satir("a_tel2") = NULA(Tablo, a, "a_tel2")
      satir("a_email") = NULA(Tablo, a, "a_email")
      tbl_eleman.Rows.Add(satir)
    Next
    If sayac = 0 Then
      satir = tbl_eleman.NewRow
      satir("a_adi") = "    "
      satir("a_gorevi") = ""
      satir("a_birim") = ""
      satir("a_tel1") = ""
      satir("a_tel2") = ""
      satir("a_email") = ""
      tbl_eleman.Rows.Add(satir)
    End If
    DG1.DataSource = tbl_eleman
    DG1.Visible = True
    FARE(Me)
  End Sub

  Sub BOSALT()
    ' Puts every tab of the card back to blank or default values. The detail tables are cleared
    ' and rebound, and the method ends by calling portfoy_yukle.
    Dim tablo As New DataTable : Dim tablo2 As New DataTable
    G1.Text = "" : G2.Text = "" : G3.Text = "" : G4.Text = "" 'GENEL
    Tsayi3.TextBox1.Text = 1
    CB_DAlacak.SelectedIndex = 0
    CB_DBorc.SelectedIndex = 0 ' GENEL
    TN_BKur.TextBox1.Text = 1
    TN_AKur.TextBox1.Text = 1
    tbl_eleman.Clear()
    tbl_ozelgun.Clear() : tbl_banka.Clear() : tbl_gorusme.Clear()
    DG1.DataSource = tbl_eleman : DG2.DataSource = tbl_ozelgun
    DG4.DataSource = tbl_banka
    HAREKET_BUL(-1453) ' GENEL HAREKET KISMINI YÖNETİYOR
    Grup_Bul(-1453) ' GENEL GRUP YÖNETİYOR
    GroupBox3.Visible = False
    tablo.Dispose()
    'adres&bilgerich
    XGrid5.GridView1.SelectAll() : XGrid5.GridView1.DeleteSelectedRows() ' SILLL
    XGrid6.GridView1.SelectAll() : XGrid6.GridView1.DeleteSelectedRows() ' SILLL
    XGrid7.GridView1.SelectAll() : XGrid7.GridView1.DeleteSelectedRows() ' SILLL

    TextBox2.Text = "" : TextBox3.Text = "" : TextBox28.Text = "" : TextBox29.Text = "" 'VERGI

    TextBox4.Text = "" : TextBox5.Text = "" : TextBox6.Text = "" : TextBox7.Text = "" : TbTarih6.TextBox1.Text = KUL.btar : TbTarih7.TextBox1.Text = KUL.btar 'TİCARİ
    TextBox8.Text = "" : TextBox9.Text = "" : ComboBox1.Text = "" : TextBox10.Text = "" : TextBox11.Text = ""
    TextBox19.Text = "" : TextBox18.Text = "" : TextBox45.Text = "" : TextBox63.Text = "0"
    Dim sqlsecim As String = ""
    sqlsecim = "SELECT a_chtur, a_chgrp"
    sqlsecim = sqlsecim & " FROM " & EYAZ.KUL.tfrm & "ondeger"
    ' The default type and group codes come from row 0 of ondeger.
    tablo2 = SQL_TABLO(sqlsecim)
    TextBox20.Text = NULA(tablo2, 0, "a_chtur")
    TextBox21.Text = NULA(tablo2, 0, "a_chgrp")
    ' These combos are set to index 0 outside any Try, so each needs at least one item. ComboBox9
    ' below is set to index 1 and needs at least two.
    TextBox22.Text = "" : ComboBox3.SelectedIndex = 0 : ComboBox13.SelectedIndex = 0
    TNsayi1.TextBox1.Text = 0 : ComboBox14.SelectedIndex = 0 : TNsayi2.TextBox1.Text = 0
    TextBox23.Text = "" : TextBox24.Text = "" : TextBox27.Text = "" : TextBox30.Text = "" : TextBox31.Text = ""
    'kimlik
    Label20.Text = "" : Label25.Text = "" : Label48.Text = "" : Label51.Text = ""
    TextBox47.Text = "" : TextBox49.Text = "" : TextBox50.Text = "" : TextBox48.Text = ""
    TextBox46.Text = "" : TbTarih5.TextBox1.Text = "__.__.____" : TextBox44.Text = "" : TextBox43.Text = ""
    TextBox42.Text = "" : TextBox39.Text = "" : TextBox40.Text = "" : TextBox41.Text = ""
    TextBox38.Text = "" : TextBox37.Text = "" : TextBox36.Text = "" : TextBox35.Text = ""
    TextBox34.Text = "" : TextBox33.Text = TTAR.KTAR(Now.Date.ToShortDateString)
    'e-written
    TextBox51.Text = "" : TextBox54.Text = "" : TextBox53.Text = "" : TextBox52.Text = ""
    TextBox32.Text = "" : TextBox55.Text = TTAR.KTAR(Now.Date.ToShortDateString)
    'USER
    MUH_TEXT.Text = "" : MUH_TEXT.Tag = "0" : MUH_L2.Text = "" : TextBox57.Text = "" : TextBox57.Tag = "0" : Label67.Text = ""
    ' Setting SelectedIndex to 0 on a ComboBox with no items throws ArgumentOutOfRangeException.
    ' The empty Catch lets the reset continue.
    TextBox58.Text = "" : TextBox59.Text = "" : TextBox60.Text = "" : TextBox61.Text = "" : TextBox62.Text = "" : Try : ComboBox21.SelectedIndex = 0 : Catch : End Try
    H_BORC.Text = "0" : H_ALACAK.Text = "0" : H_BAKIYE.Text = "0" : H_BTUR.Text = ""
    Tsayi1.TextBox1.Text = "0" : Tsayi2.TextBox1.Text = "0" : ComboBox7.SelectedIndex = 0 : TextBox64.Text = ""
    'GÖRÜŞMELER
    Ttextbox3.TextBox1.Text = KUL.btar : Ttextbox4.TextBox1.Text = KUL.btar
    TextBox65.Text = "0" : TextBox66.Text = "" : TextBox67.Text = "" : TextBox68.Text = ""
    'TANIMLAMALARR
    TextBox69.Text = "" : TextBox70.Text = "" : TextBox71.Text = "" : TextBox72.Text = "" : TextBox73.Text = ""
    TextBox74.Text = "" : TextBox75.Text = "" : TextBox76.Text = "" : TextBox77.Text = "" : TextBox78.Text = "" : TextBox79.Text = ""
    TextBox80.Text = "" : TextBox81.Text = "" : TextBox82.Text = "" : TextBox83.Text = "" : TextBox84.Text = ""
    TextBox85.Text = "" : TbTarih3.TextBox1.Text = "__.__.____" : TbTarih4.TextBox1.Text = "__.__.____"

    ' Enabled is set here as well as in the CheckedChanged handlers, because assigning False to a
    ' CheckBox that is already unchecked raises no CheckedChanged.
    CheckBox12.Checked = False : ComboBox8.SelectedIndex = 0 : ComboBox8.Enabled = CheckBox12.Checked
    CheckBox13.Checked = False : ComboBox9.SelectedIndex = 1 : ComboBox9.Enabled = CheckBox13.Checked

    ' These lines override the KUL.btar values set under GÖRÜŞMELER, so both boxes end as 1
    ' January of the current year.
    Ttextbox3.TextBox1.Text = "01.01." & Now.Year
    Ttextbox4.TextBox1.Text = "01.01." & Now.Year
    TextBox88.Text = ""
    B_Tan_Adres.Tag = 0
    ' The Parametre calls are wrapped, so a failing lookup leaves the combo text as it was set
    ' above. ComboBox1 was cleared earlier and now takes its parameter value.
    Try : ComboBox11.Text = Parametre(-1, "052") : Catch : End Try
    Try : ComboBox1.Text = Parametre(-1, "056") : Catch : End Try
    ComboBox15.SelectedValue = 0
    Try
      ' The placeholder image is copied into a new Bitmap, and the file image is disposed at the
      ' end of the Using block, because an Image from Image.FromFile keeps its file locked. The
      ' old picture is disposed only after the new one is shown. If bos.jpg, resolved against the
      ' current directory, is missing, the Catch keeps the old picture.
      Dim eski As Image = PictureBox2.Image
      Using bos As Image = Image.FromFile("bos.jpg")
        PictureBox2.Image = New Bitmap(bos)
      End Using
      If eski IsNot Nothing Then eski.Dispose()
    Catch
    End Try
    Label115.Text = "0" : Label116.Text = "0" : Label117.Text = "0" : Label118.Text = "0"
    TNsayi3.TextBox1.Text = 0 : TextBox86.Tag = "" : TextBox86.Text = "" : Label128.Text = ""
    Tb_SipTar1.TextBox1.Text = TTAR.TARIH : Tb_SipTar2.TextBox1.Text = TTAR.TARIH
    Txt_SipStok.Text = "" : Txt_SipStok.Tag = "" : Lbl_SipStok.Text = ""
    ' A month below 10 gets a leading zero, so month 3 gives "01.03." followed by the year: the
    ' first day of the current month. TbTarih8 then gets today.
    If TTAR.AY(TTAR.TARIH) < 10 Then
      TbTarih9.TextBox1.Text = "01.0" & TTAR.AY(TTAR.TARIH) & "." & TTAR.SENE(TTAR.TARIH)
    Else
      TbTarih9.TextBox1.Text = "01." & TTAR.AY(TTAR.TARIH) & "." & TTAR.SENE(TTAR.TARIH)
    End If
    TbTarih8.TextBox1.Text = TTAR.TARIH
    Call portfoy_yukle()
  End Sub

  ''' <summary>
  ''' TAB_IZIN is True only while TabControl2's first tab is being selected, and is set back to
  ''' False right after. Any code that reads it during that switch sees True.
  ''' </summary>
  Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
    TAB_IZIN = True
    TabControl2.SelectedTab = TabControl2.TabPages(0)
    TAB_IZIN = False
  End Sub
End Class
