' Maintains stock count documents on a two-tab form: the first tab lists documents in DGV1 and the
' second edits one document's count lines in DGV2. Button4 loads the selected header into the
' second tab and locks it, Button5 deletes it, and Yenile resets to a blank document. Typing a
' stock code into TextBox6 looks up the card, fills the unit list and price, and computes on-hand
' quantity as receipts minus issues. TextBox7 then feeds satir_hesapla, which works out the
' counted quantity, the difference and its value. TextBox3 holds the document id, and its Enabled
' flag tells every handler whether a saved document is loaded: enabled means none is.
Imports eyaz
Partial Public Class STOK_SAYIM
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As Windows.Forms.TabControl
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox2 As Windows.Forms.ComboBox
    Friend WithEvents LG_ID As Windows.Forms.Label
    ''' <summary>
    ''' LG_ID and LC_ID show the header's a_gfisid and a_cfisid. Button4 fills them and Yenile
    ''' clears them.
    ''' </summary>
    Friend WithEvents LC_ID As Windows.Forms.Label
    Friend WithEvents Label20 As Windows.Forms.Label
    Friend WithEvents ComboBox4 As Windows.Forms.ComboBox
    ''' <summary>
    ''' Count lines of the loaded document. Label20 is set to its row count after each reload.
    ''' </summary>
    Friend WithEvents DGV2 As eyaz.XGrid
    ''' <summary>
    ''' Each item is a unit name passed through Yasla with width 30, followed by a space and that
    ''' unit's multiplier. satir_hesapla reads the multiplier back from column 31, so this item
    ''' layout must not change.
    ''' </summary>
    Friend WithEvents BIRIMLER As Windows.Forms.ComboBox

    Private Sub TextBox6_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.LostFocus
        Dim BUL As String = "", SQL As String = "", SQL_TABLO As New DataTable
        Dim GToplam As Double = 0, CToplam As Double = 0, Mevcut As Double = 0
        Dim SIRA As String, SQL_TABLO1 As New DataTable
        ' When no document is fixed yet, Button7 is clicked first. If TextBox3 is still enabled
        ' afterwards, focus goes to the depot code and the stock lookup is skipped.
        If TextBox3.Enabled Then
            Button7.PerformClick()
            If TextBox3.Enabled Then
                HL_LISTE1.T_Kod.Focus()
                Exit Sub
            Else
                TextBox6.Focus()
            End If
        End If

        BUL = TextBox6.Text
        ' On a failed lookup, every line field is cleared, so no price or quantity from the
        ' previous stock remains.
        If eyazdll4.ST_KART.BUL(BUL) = False Then
            TextBox6.Text = ""
            Label13.Text = ""
            Label10.Text = ""

            TextBox7.Text = ""
            Label14.Text = ""
            TextBox8.Text = ""
            Label15.Text = ""
            TextBox18.Text = ""
        Else
            'ana stoksa eklenmesin
            If eyazdll4.ST_KART.SKART.S43_a_reftip = "A" Then
                TextBox6.Text = "" : eyazdll4.MKUTU("Ana Stok Eklenemez", "T", "Uyarı") : Exit Sub
            End If
            BIRIMLER.Items.Clear()
            SQL = ""
            ' The three items are always added in the same order: base unit with multiplier 1,
            ' first alternative unit, second alternative unit. This order makes SelectedIndex 1
            ' and 2 below line up with a_1brmbar and a_2brmbar.
            SQL = "SELECT  a_id, a_birim, a_1birim, a_1brmcar, a_2birim, a_2brmcar"
            SQL = SQL & " FROM " & KUL.tfrm & "stok"
            SQL = SQL & " WHERE a_id = " & Val(eyazdll4.ST_KART.SKART.S00_id) & " "
            SQL_TABLO1 = eyazdll4.SQL_TABLO(SQL, "T", False, False, False)
            BIRIMLER.Items.Add(Yasla(NULA(SQL_TABLO1, 0, "a_birim"), 30, "SOL") & " 1")
            BIRIMLER.Items.Add(Yasla(NULA(SQL_TABLO1, 0, "a_1birim"), 30, "SOL") & " " & NULD(SQL_TABLO1, 0, "a_1brmcar"))
            BIRIMLER.Items.Add(Yasla(NULA(SQL_TABLO1, 0, "a_2birim"), 30, "SOL") & " " & NULD(SQL_TABLO1, 0, "a_2brmcar"))

            ' S99_Nerede_Buldun names the field that matched. For example, a match on a_2brmbar
            ' selects item 2, so its multiplier is used. A lot-name match appends the card's extra
            ' unit as a fourth item and selects it. Any other match uses the base unit.
            Select Case eyazdll4.ST_KART.SKART.S99_Nerede_Buldun
                Case "a_1brmbar" : BIRIMLER.SelectedIndex = 1
                Case "a_2brmbar" : BIRIMLER.SelectedIndex = 2
                Case "a_lotadi"
                    BIRIMLER.Items.Add(Yasla(eyazdll4.ST_KART.SKART.S44_a_EK_birim, 30, "SOL") & " " & eyazdll4.ST_KART.SKART.S45_a_EK_brmcar)
                    BIRIMLER.SelectedIndex = BIRIMLER.Items.Count - 1
                Case Else : BIRIMLER.SelectedIndex = 0
            End Select

            ' BUL is replaced by the card's own code, so the price lookup uses the code even when
            ' the match came from a barcode or lot name.
            BUL = eyazdll4.ST_KART.SKART.S01_kod
            TextBox6.Text = eyazdll4.ST_KART.SKART.S01_kod
            TextBox6.Tag = eyazdll4.ST_KART.SKART.S00_id
            Label13.Text = eyazdll4.ST_KART.SKART.S02_adi
            ' Str puts a leading space before a non-negative number, and Trim removes it. With the
            ' default index 1 set in Yenile, SIRA is "1".
            SIRA = Trim(Str(ComboBox4.SelectedIndex))
            TextBox8.Text = Format(eyazdll4.FIYAT_BUL_X(SIRA, BUL, "",
                                          Ttextbox3.Text, -1, 0, "TL", 0), "###,###.00")


            ' The depot id comes from the Tag of HL_LISTE1.T_Kod and the date from the count date
            ' box. Example: 120 received and 45 issued gives 75 in Label10, and satir_hesapla
            ' compares the count against that figure.
            GToplam = Stok_Gir_Mik(Ttextbox3.TextBox1.Text, Val(HL_LISTE1.T_Kod.Tag), Val(eyazdll4.ST_KART.SKART.S00_id), eyazdll4.ST_KART.SKART.S43_a_reftip)
            CToplam = Stok_Cik_Mik(Ttextbox3.TextBox1.Text, Val(HL_LISTE1.T_Kod.Tag), Val(eyazdll4.ST_KART.SKART.S00_id), eyazdll4.ST_KART.SKART.S43_a_reftip)
            Mevcut = GToplam - CToplam
            Label10.Text = Mevcut

            ' Both branches reset the count to 0. Serial-tracked stock (S22_selo = 1) only makes
            ' the field read-only.
            If eyazdll4.ST_KART.SKART.S22_selo = 1 Then 'Seri li ürün
                TextBox7.Text = 0
                TextBox7.ReadOnly = True
            Else
                TextBox7.Text = 0
                TextBox7.ReadOnly = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the Button11 path asks for confirmation, and only when no document is loaded.
    ''' </summary>
    Private Sub Yenile(ByVal Yer As String)
        If Yer = "Button11" Then
            If TextBox3.Enabled = True Then
                If eyazdll4.MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = eyazdll4.XL_Hayir Then Exit Sub
            End If
        End If

        Dim SQL As String = "", SQL_TABLO As New DataTable

        ' Belge_Ac receives the id still in TextBox3, so it must run before that field is cleared
        ' below.
        eyazdll4.Belge_Ac("SAYIM", 999, Val(TextBox3.Text), 0)


        TextBox3.Enabled = True
        TextBox3.Text = ""
        Ttextbox3.Enabled = True
        Ttextbox3.TextBox1.Text = eyazdll4.TTAR.TARIH()

        HL_LISTE1.Enabled = True
        HL_LISTE1.T_Kod.Text = "" : HL_LISTE1.T_Kod.Tag = "0" : HL_LISTE1.T_Adi.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        TextBox8.Text = ""
        Label15.Text = ""

        Label14.Text = ""
        Label13.Text = ""
        Label10.Text = ""

        LG_ID.Text = "" : LC_ID.Text = ""

        ' Index 1 is the default that TextBox6_LostFocus passes to FIYAT_BUL_X as SIRA.
        ComboBox4.SelectedIndex = 1

        Onay_Durum(XL_ONAYIPTAL)

        Button6_Click(New Object, New System.EventArgs)
        TextBox3.Focus()




        ' TextBox3 was just emptied, so Val returns 0 and the detail grid is loaded for id 0.
        Detay_Yukle(Val(TextBox3.Text))

        Label20.Text = DGV2.Rows.Count

    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Yenile("Button11")
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click 'düzelt
        Dim SQL As String = "", SQL_TABLO As New DataTable
        Dim ID As Long = 0, Onaylimi As Long = 0
        ' Reading the selected row is wrapped in Try. A read that throws and an id of 0 both give
        ' the same "no record selected" warning.
        Try
            ID = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id")
            If DGV1.X_NULN(DGV1.X_Secili_Satir, "a_kesin") = 1 Then Onaylimi = 1 Else Onaylimi = 0
        Catch EX As Exception
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T") : TextBox1.Focus() : Exit Sub
        End Try

        If ID = 0 Then
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T") : TextBox1.Focus() : Exit Sub
        End If

        'belge kilitli mi ?
        If eyazdll4.Belge_Kilitli_mi("SAYIM", 999, ID, 0) = True Then SORU("Uyarı", "Belge başka bir kullanıcı tarafından kullanılıyor.", "T") : TextBox1.Focus() : Exit Sub
        'belgeyi kilitle
        If eyazdll4.Belge_Kilitle("SAYIM", 999, ID, 0) = False Then TextBox1.Focus() : Exit Sub

        SQL = ""
        ' Only a_gfisid and a_cfisid are used from this header query. The other header fields are
        ' copied from the selected DGV1 row further down.
        SQL = "SELECT a_id, a_bno, a_depo_id, a_ack, a_tarih, a_tutar, a_kesin, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_gfisid, a_cfisid"
        SQL = SQL & " FROM " & KUL.tper & "stsaymas"
        SQL = SQL & " WHERE a_id = " & ID & ""
        SQL_TABLO = eyazdll4.SQL_TABLO(SQL, "saymas", False, False, False)

        LG_ID.Text = NULA(SQL_TABLO, 0, "a_gfisid")
        LC_ID.Text = NULA(SQL_TABLO, 0, "a_cfisid")


        Detay_Yukle(ID)

        Label20.Text = DGV2.Rows.Count


        ' The list tab is disabled while a document is open, so the selection in DGV1 cannot
        ' change under the edit tab.
        TabControl1.TabPages(0).Enabled = False
        TabControl1.TabPages(1).Enabled = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)

        TextBox3.Text = ID
        TextBox4.Text = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_bno")
        Ttextbox3.TextBox1.Text = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_tarih")
        HL_LISTE1.T_Kod.Tag = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_depo_id")
        ' The grid row carries only the depot id, so the depot code is looked up by id in the
        ' ambar table.
        HL_LISTE1.T_Kod.Text = eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "ambar", "a_id", "a_kod", Val(HL_LISTE1.T_Kod.Tag))
        HL_LISTE1.T_Adi.Text = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_adi")
        TextBox5.Text = DGV1.X_NULA(DGV1.X_Secili_Satir, "a_ack")

        ' Disabling TextBox3 marks the document as loaded. Button12 and Button13 refuse to run
        ' until this happens.
        TextBox3.Enabled = False
        Ttextbox3.Enabled = False
        HL_LISTE1.Enabled = False

        ' The approval state comes from a_kesin of the selected row, and 1 means approved.
        If Onaylimi = 1 Then
            Onay_Durum(XL_ONAYLA)
        Else
            Onay_Durum(XL_ONAYIPTAL)
        End If


    End Sub

    Private Sub TextBox7_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.LostFocus
        satir_hesapla()
    End Sub

    ''' <summary>
    ''' The multiplier is taken from column 31 of the unit text. Example: count 3 in a unit with
    ''' multiplier 12 gives 36 in TextBox18. With on-hand 40, Label14 shows -4. With a price of 2.50
    ''' in TextBox8, Label15 shows -10.00. FIYAT is reused to hold the difference, and MIKTAR holds
    ''' the unit price.
    ''' </summary>
    Public Sub satir_hesapla()
        Dim MIKTAR As Double = 0, FIYAT As Double = 0, TUTAR As Double = 0, Carpan As Double = 0
        Carpan = Val(Trim(Mid(BIRIMLER.Text, 31, 10)))
        FIYAT = Val(TextBox7.Text)
        TextBox18.Text = FIYAT * Carpan
        Label14.Text = Val(TextBox18.Text) - Val(Label10.Text)
        ' Label14 and TextBox8 hold formatted text, so they go through V_SIL before Val.
        FIYAT = Val(V_SIL(Label14.Text))
        MIKTAR = Val(V_SIL(TextBox8.Text))
        TUTAR = FIYAT * MIKTAR
        Label15.Text = Format(TUTAR, "###,###.00")
    End Sub

    Private Sub TextBox7_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.LocationChanged

    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim SQL As String = ""
        Dim TABLO As New DataTable

        ' Runs only when a saved document is loaded.
        If TextBox3.Enabled = True Then Exit Sub

        SQL = ""
        SQL = "SELECT " & KUL.tper & "stsaydet.a_id, " & KUL.tper & "stsaydet.a_sira, " & KUL.tper & "stsaydet.a_stok_id, " & KUL.tfrm & "stok.a_kod, " & KUL.tfrm & "stok.a_adi, "
        SQL = SQL & " " & KUL.tper & "stsaydet.a_mevcut, " & KUL.tper & "stsaydet.a_sayilan, " & KUL.tper & "stsaydet.a_miktar, " & KUL.tper & "stsaydet.a_fiyat, "
        SQL = SQL & " " & KUL.tper & "stsaydet.a_tutar, " & KUL.tfrm & "stok.a_reftip"
        SQL = SQL & " FROM " & KUL.tper & "stsaydet INNER JOIN"
        SQL = SQL & " " & KUL.tfrm & "stok ON " & KUL.tper & "stsaydet.a_stok_id = " & KUL.tfrm & "stok.a_id"
        SQL = SQL & " WHERE(" & KUL.tper & "stsaydet.a_id = " & Val(TextBox3.Text) & ")"
        ' a_miktar is the stored difference: 0 means complete, positive means surplus, negative
        ' means shortage. The zero filter tests a_sayilan instead. XL_Tumu adds no condition.
        Select Case ComboBox2.Text
            Case XL_Tumu 'XL_Tumu    :  Tamam_Olanlar     :  Eksik_Olanlar     :  Fazla_Olanlar      :  Sifir_Olanlar
            Case Sozlukde_Bul("Tamam Olanlar", L_LISAN) : SQL = SQL & " AND (" & KUL.tper & "stsaydet.a_miktar = 0 ) "
            Case Sozlukde_Bul("Fazla Olanlar", L_LISAN) : SQL = SQL & " AND (" & KUL.tper & "stsaydet.a_miktar > 0 ) "
            Case Sozlukde_Bul("Eksik Olanlar", L_LISAN) : SQL = SQL & " AND (" & KUL.tper & "stsaydet.a_miktar < 0 ) "
            Case Sozlukde_Bul("Sıfır Olanlar", L_LISAN) : SQL = SQL & " AND (" & KUL.tper & "stsaydet.a_sayilan = 0 ) "
        End Select
        ' Sorting by a_sira descending puts the latest line at the top.
        SQL = SQL & " ORDER BY " & KUL.tper & "stsaydet.a_sira DESC"
        TABLO = eyazdll4.SQL_TABLO(SQL, "TABLO", False, False, False)
        DGV2.DataSource = TABLO
        Label20.Text = TABLO.Rows.Count


    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim SQL As String = ""
        Dim ID As Long = 0, Onaylimi As Long = 0
        ' As in Button4, a missing selection and an id of 0 give the same warning.
        Try
            ID = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id")
            If DGV1.X_NULN(DGV1.X_Secili_Satir, "a_kesin") = 1 Then Onaylimi = 1 Else Onaylimi = 0
        Catch de_ex As Exception
            SORU("Uyarı", "Silmek istenilen kayıt seçilmemiş", "T") : TextBox1.Focus() : Exit Sub
        End Try
        If ID = 0 Then
            SORU("Uyarı", "Silmek istenilen kayıt seçilmemiş", "T") : TextBox1.Focus() : Exit Sub
        End If
        ' Checks run in this order: permission, approval, lock, then confirmation. Approved
        ' documents must be unapproved before they can be deleted.
        If genel.Kayit_Silebilirmi(Me) = False Then TextBox1.Focus() : Exit Sub
        If Onaylimi = 1 Then
            SORU("Uyarı", "Onaylı Bir Belge Silinemez. Önce Onayını Kaldırınız.", "T")
            TextBox1.Focus() : Exit Sub
        End If
        'belge kilitli mi ?
        If eyazdll4.Belge_Kilitli_mi("SAYIM", 999, ID, 0) = True Then SORU("Uyarı", "Başkaları tarafından kullanılan bir belgeyi silemezsiniz.", "T") : TextBox1.Focus() : Exit Sub
        'silinir mi?
        If SORU("Uyarı", "Kaydı silmek istiyormusunuz ? ", "HE") = eyazdll4.XL_Hayir Then TextBox1.Focus() : Exit Sub
        ' Detail rows are deleted before the header, so no lines are left pointing to a missing
        ' header.
        SQL = ""
        SQL = "DELETE FROM " & KUL.tper & "stsaydet"
        SQL = SQL & " WHERE(a_id = " & ID & ")"
        SQL_KOS(SQL, False)

        SQL = ""
        SQL = "DELETE FROM " & KUL.tper & "stsaymas"
        SQL = SQL & " WHERE(a_id = " & ID & ")"
        SQL_KOS(SQL, False)
        ' The document list is refreshed through Button2_Click after the delete.
        Button2_Click(sender, e)
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim SQL As String = ""
        Dim I As Integer = 0
        Dim TABLO As New DataTable
        ' Button1 showing XL_ONAYIPTAL means the loaded document is approved, so line deletion is
        ' blocked.
        If Button1.Text = XL_ONAYIPTAL Then
            MKUTU("Onaylı Belgede Satır Silinemez.", "T", "Uyarı")
            Exit Sub
        End If


        ' Each selected row is deleted by document id plus a_sira. An exception ends the loop
        ' without a message, rows already deleted stay deleted, and the grid is reloaded either
        ' way.
        Try
            For I = 0 To DGV2.Rows.Count - 1
                If DGV2.X_IsRowSelected(I) = True Then
                    SQL = ""
                    SQL = "DELETE FROM " & KUL.tper & "stsaydet"
                    SQL = SQL & " WHERE (a_id = " & Val(TextBox3.Text) & ") AND (a_sira = " & DGV2.X_NULN(I, "a_sira") & ")"
                    SQL_KOS(SQL, False)
                End If
            Next
        Catch EX As Exception

        End Try

        Button12_Click(sender, e)
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Dim SQL As String = "", VERI As New DataTable, DT2 As New DataTable, Dt4 As New DataTable
        Dim I As Integer = 0, OncekiData As New DataTable, Girilen As Double = 0, Cikan As Double = 0
        If TextBox3.Enabled = True Then Exit Sub


        SQL = ""
        ' Uses the same line query and filter as Button12. Header values are added as constant
        ' columns with single quotes doubled, and OncekiSayim, GirenMiktar and CikanMiktar start
        ' as 0.00 placeholders filled per row below.
        SQL += "SELECT "
        SQL = SQL & " " & KUL.tper & "stsaydet.a_id, " & KUL.tper & "stsaydet.a_sira, " & KUL.tper & "stsaydet.a_stok_id, " & KUL.tfrm & "stok.a_kod, " & KUL.tfrm & "stok.a_adi, "
        SQL = SQL & " " & KUL.tper & "stsaydet.a_mevcut, " & KUL.tper & "stsaydet.a_sayilan, " & KUL.tper & "stsaydet.a_miktar, " & KUL.tper & "stsaydet.a_fiyat, "
        SQL = SQL & " " & KUL.tper & "stsaydet.a_tutar, " & KUL.tfrm & "stok.a_reftip, "
        SQL = SQL & " N'" & Replace(TextBox3.Text, "'", "''") & "' As S_Islem_Nosu, "
        SQL = SQL & " N'" & Replace(TextBox4.Text, "'", "''") & "' As S_Belge_Nosu, "
        SQL = SQL & " N'" & Replace(Ttextbox3.TextBox1.Text, "'", "''") & "' As S_Sayim_Tarihi, "
        SQL = SQL & " N'" & Replace(HL_LISTE1.T_Kod.Text, "'", "''") & "' As S_Depo_Kodu, "
        SQL = SQL & " N'" & Replace(HL_LISTE1.T_Adi.Text, "'", "''") & "' As S_Depo_Adi, "
        SQL = SQL & " N'" & Replace(TextBox5.Text, "'", "''") & "' As S_Belge_Aciklama ,"
        SQL += " 0.00 as OncekiSayim, 0.00 as GirenMiktar, 0.00 as CikanMiktar,"
        SQL = SQL & " " & KUL.tfrm & "stok.a_birim"
        SQL = SQL & " FROM " & KUL.tper & "stsaydet INNER JOIN"
        SQL = SQL & " " & KUL.tfrm & "stok ON " & KUL.tper & "stsaydet.a_stok_id = " & KUL.tfrm & "stok.a_id"
        SQL = SQL & " WHERE(" & KUL.tper & "stsaydet.a_id = " & Val(TextBox3.Text) & ")"
        Select Case ComboBox2.Text
            Case XL_Tumu 'XL_Tumu    :  Tamam_Olanlar     :  Eksik_Olanlar     :  Fazla_Olanlar      :  Sifir_Olanlar
            Case Sozlukde_Bul("Tamam Olanlar", L_LISAN) : SQL = SQL & " AND (" & KUL.tper & "stsaydet.a_miktar = 0 ) "
            Case Sozlukde_Bul("Fazla Olanlar", L_LISAN) : SQL = SQL & " AND (" & KUL.tper & "stsaydet.a_miktar > 0 ) "
            Case Sozlukde_Bul("Eksik Olanlar", L_LISAN) : SQL = SQL & " AND (" & KUL.tper & "stsaydet.a_miktar < 0 ) "
            Case Sozlukde_Bul("Sıfır Olanlar", L_LISAN) : SQL = SQL & " AND (" & KUL.tper & "stsaydet.a_sayilan = 0 ) "
        End Select
        SQL = SQL & " ORDER BY " & KUL.tper & "stsaydet.a_sira DESC"
        VERI = eyazdll4.SQL_TABLO(SQL, "VERI", True, True, True)

        'ÖNCEKİ SAYIM . . 
        For I = 0 To VERI.Rows.Count - 1
            SQL = ""
            ' For each line, takes the most recent earlier count of the same stock in the same
            ' depot, dated strictly before this count's date.
            SQL = "SELECT TOP 1  SayMas.a_tarih, SayDet.a_sayilan"
            SQL = SQL & " FROM " & KUL.tper & "stsaydet AS SayDet INNER JOIN"
            SQL = SQL & " " & KUL.tper & "stsaymas AS SayMas ON SayDet.a_id = SayMas.a_id"
            SQL = SQL & " WHERE SayDet.a_stok_id =" & eyazdll4.NULN(VERI, I, "a_stok_id") & " AND SayMas.a_depo_id=" & Val(HL_LISTE1.T_Kod.Tag)
            SQL = SQL & " AND SayMas.a_tarih < N'" & Ttextbox3.TarihUk() & "'"  'sayım tarihinden önceki 
            SQL += " ORDER BY SayMas.a_tarih DESC"
            DT2 = eyazdll4.SQL_TABLO(SQL, "DT2", False, False, False)

            'Giriş ve çıkış
            Girilen = Stok_Gir_Mik(Ttextbox3.TextBox1.Text, Val(HL_LISTE1.T_Kod.Tag), eyazdll4.NULN(VERI, I, "a_stok_id"), eyazdll4.NULA(VERI, I, "a_reftip"))   'belirli bir tarihe kadar ki giris toplami
            Cikan = Stok_Cik_Mik(Ttextbox3.TextBox1.Text, Val(HL_LISTE1.T_Kod.Tag), eyazdll4.NULN(VERI, I, "a_stok_id"), eyazdll4.NULA(VERI, I, "a_reftip"))   'belirli bir tarihe kadar ki cikis toplami


            VERI.Rows(I)("OncekiSayim") = NULD(DT2, 0, "a_sayilan")
            VERI.Rows(I)("GirenMiktar") = Girilen
            VERI.Rows(I)("CikanMiktar") = Cikan
        Next

        ' The filled table is passed to the report viewer as data, with r_stok_say.frx as the
        ' layout, and shown as an MDI child.
        Dim _frm1 As New FR_Goster
        _frm1.R_TUR = "DATA" : _frm1.R_DOSYA = "r_stok_say.frx" : _frm1.R_VERI = VERI : _frm1.R_SQL = ""
        _frm1.MdiParent = genel.F_ANA
        _frm1.Show()
        FARE(Me, 0)

        TextBox6.Focus()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        TextBox6.Focus()
        ' Opens the stock picker with TextBox6 as its target box and SAYIMFISI as its call type.
        ' Focus is moved to TextBox6 first.
        Dim F_8 As New STOK_Y_0

        F_8.STU = ""
        F_8.MdiParent = genel.F_ANA
        F_8.CAGIRAN = Me
        F_8.METINKUTU = TextBox6

        F_8.CTUR = "SAYIMFISI"
        F_8.Show()
    End Sub

    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click

    End Sub

    Private Sub HL_LISTE1_Load(sender As Object, e As EventArgs) Handles HL_LISTE1.Load

    End Sub
End Class
