' Moves invoice lines between the grid's table and stkcdet and handles the barcode, quantity and
' customer boxes. stok_fisi loads the stored lines into tablo and sets eb_sira one past the
' highest stored line number. kalem_ekle then gives each new grid line that number and advances
' it. kalem_ekle checks the stock, numbers the line and recalculates the totals before it inserts,
' so the inserted amounts and the header totals written by belge_toplam agree. CARI, DEPO, K_ID
' and tablo are shared with the other parts of the form.
Imports eyaz.eyazdll4

Partial Public Class FATURA_PARI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid satırını (Satirx) faturanın yeni satırı olarak stkcdet'e yazar (FATURA_ALISB.kalem_ekle'nin satış
    ''' karşılığı): satır numarası eb_sira'dan alınır, tutarlar önce hesaplanır.
    ''' </summary>
    Sub kalem_ekle(ByVal Satirx As Long)
        ' Appending "" turns an empty cell into "", which Val reads as 0. An id of 0 matches no
        ' stock row, so the line is refused.
        If SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_id = @ID", "@ID", Val(DG2.Item(Satirx, 2) & "")).Rows.Count = 0 Then
            SORU("Uyarı", "Stok kodu hatalı", "T")
            Exit Sub
        End If
        DG2.Item(Satirx, 1) = eb_sira
        eb_sira += 1
        ' The totals are recalculated before the insert so that columns 18, 19 and 20, read below,
        ' hold this line's VAT, discount and total.
        SATIR_HESAPLA(Satirx, If(Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12, "D", "H"))
        ' The total labels must be current here because belge_toplam saves them once the insert
        ' succeeds.
        TOPLAM_HESAPLA()
        DG2.Item(Satirx, 16) = Val(FTUR.Tag)
        DG2.Item(Satirx, 17) = Val(K_ID.Text)
        ' A branch of 0 is stored as NULL rather than 0.
        Dim SUBE As Object = If(KUL.ID_SUBE = 0, DBNull.Value, CObj(Val(KUL.ID_SUBE)))
        ' Characters from 201 onward of the combo text are read as the period id. The first 200
        ' characters are the text stored in column 22.
        Dim PER As Long = Val(Trim(Mid(ComboBox3.Text, 201, Len(ComboBox3.Text))))
        ' @SIRA fills both a_sira and a_sirano, and @TUR/@ID also fill a_fattur/a_fatid. The unit
        ' quantity and price repeat @MIK and @FIY with a conversion factor of 1. CDate throws if
        ' the date box cannot be read.
        Dim N As Integer = SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stkcdet (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id," &
            " a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id)" &
            " VALUES (@TUR, @ID, @SIRA, @SIRA, @TAR, @CARI, @STOK, @DEPO, @MIK, @FIY, @KDV, @KDVT, @ISK, @ISKT, @TUT, @ACK, 0, 0, @PER, @TUR, @ID, @BRM, 1, @MIK, @FIY, @SUBE)",
            "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", Val(DG2.Item(Satirx, 1) & ""), "@TAR", CDate(TextBox5.Text), "@CARI", CARI,
            "@STOK", Val(DG2.Item(Satirx, 2) & ""), "@DEPO", DEPO, "@MIK", Val(DG2.Item(Satirx, 5) & ""), "@FIY", Val(DG2.Item(Satirx, 7) & ""),
            "@KDV", Val(DG2.Item(Satirx, 8) & ""), "@KDVT", Val(DG2.Item(Satirx, 18) & ""), "@ISK", Val(DG2.Item(Satirx, 9) & ""),
            "@ISKT", Val(DG2.Item(Satirx, 19) & ""), "@TUT", Val(DG2.Item(Satirx, 20) & ""), "@ACK", DG2.Item(Satirx, 4) & "", "@PER", PER,
            "@BRM", DG2.Item(Satirx, 6) & "", "@SUBE", SUBE)
        ' Calistir's count is the number of rows written. Only then does the grid get the period
        ' and the header get its totals.
        If N > 0 Then
            DG2.Item(Satirx, 21) = PER
            DG2.Item(Satirx, 22) = Trim(Mid(ComboBox3.Text, 1, 200))
            belge_toplam()
            If PUAN Then PuanHesaplaGoster()
        End If
    End Sub

    ''' <summary>Faturanın kayıtlı satırlarını (stkcdet, stokla birleşik) tabloya yükler; ardından boş giriş satırı.</summary>
    Sub stok_fisi(ByVal tur As Long, ByVal id As Long)
        tablo.Clear()
        irsaliye_bagla(tur, id)
        Dim VT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT D.a_sira, D.a_stok_id AS sid, D.a_mik AS smik, D.a_brmfiy AS sfiyat, D.a_kdv AS skdvo," &
            " D.a_kdvtut AS skdvtut, D.a_isk AS sisko, D.a_isktut AS sisktut, D.a_tutar AS stutar, S.a_kod AS skod, S.a_adi AS sadi, S.a_birim AS sbrm" &
            " FROM " & KUL.tper & "stkcdet AS D INNER JOIN " & KUL.tfrm & "stok AS S ON D.a_stok_id = S.a_id WHERE D.a_tur = @TUR AND D.a_id = @ID ORDER BY D.a_sira",
            "@TUR", tur, "@ID", id)
        FARE(Me, 1)
        eb_sira = 0
        For I As Integer = 0 To VT.Rows.Count - 1
            ' If the stored lines are numbered 1, 2 and 5, eb_sira ends at 5 and then 6. With no
            ' lines it goes from 0 to 1.
            If eb_sira < NULN(VT, I, "a_sira") Then eb_sira = NULN(VT, I, "a_sira")
            Dim R As DataRow = tablo.NewRow
            R("bos") = "" : R("sira") = NULA(VT, I, "a_sira") : R("sid") = NULA(VT, I, "sid")
            R("skod") = Trim(NULA(VT, I, "skod")) : R("sadi") = Trim(NULA(VT, I, "sadi")) : R("sbrm") = Trim(NULA(VT, I, "sbrm"))
            R("smik") = NULD(VT, I, "smik") : R("sfiyat") = NULD(VT, I, "sfiyat") : R("skdvo") = NULD(VT, I, "skdvo") : R("sisko") = NULD(VT, I, "sisko")
            ' stutar is rebuilt as quantity × price, for example 3 × 10 = 30. The stored a_tutar
            ' goes to tut_top unchanged.
            R("stutar") = NULD(VT, I, "smik") * NULD(VT, I, "sfiyat") : R("sisktut") = NULD(VT, I, "sisktut") : R("skdvtut") = NULD(VT, I, "skdvtut")
            R("sdovtur") = "" : R("sdovtut") = 0 : R("sdovkur") = 0 : R("itur") = tur : R("ino") = id
            R("tut_kdv") = NULD(VT, I, "skdvtut") : R("tut_isk") = NULD(VT, I, "sisktut") : R("tut_top") = NULD(VT, I, "stutar")
            tablo.Rows.Add(R)
        Next
        eb_sira += 1
        ' The blank entry row takes eb_sira, which is the next free number.
        SATIR_EKLE(1)
        DG2.DataSource = tablo
        FARE(Me, 0)
    End Sub

    ''' <summary>
    ''' Puan satırı: Label43 carinin önceki puanı, Label45 bu belgenin puanı, Label49 toplam, Label50 para
    ''' karşılığı; oranlar puan sisteminden (psis: a_puan, a_ytl).
    ''' </summary>
    Private Sub PuanHesaplaGoster()
        Dim VTP As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_puan, a_ytl FROM " & KUL.tfrm & "psis")
        KPUAN = PUAN_BUL(CARI)
        Label43.Text = Format(KPUAN, "##,###.#0")
        ' The document's points come from the lines now in tablo.
        Label45.Text = Format(PUAN_DUZELT(tablo, CARI), "##,###.#0")
        ' The values are read back from the formatted labels, so they are the rounded figures: 120
        ' previous plus 30 for this document gives 150.
        Label49.Text = Format(Val(V_SIL(Label43.Text)) + Val(V_SIL(Label45.Text)), "##,###.#0")
        ' With 150 points, a_ytl 0.1 and a_puan 1, this shows 15.
        Label50.Text = Format(Val(V_SIL(Label49.Text)) * NULD(VTP, 0, "a_ytl") * NULD(VTP, 0, "a_puan"), "##,###.#0")
    End Sub

    ''' <summary>Barkod / stok kodu kutusu: Enter okunan kodu (TextBox2 miktarıyla) belgeye ekler ve kutuyu boşaltır.</summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar <> ChrW(13) Then Exit Sub
        e.Handled = True
        If Trim(TextBox1.Text) = "" Then Exit Sub
        ' belge_oku disables Button7 for a posted invoice, so scanning is refused for it.
        If Button7.Enabled = False Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : Exit Sub
        ' An empty or zero quantity is treated as 1.
        If Val(TextBox2.Text) = 0 Then TextBox2.Text = "1"
        BARKOD_EKLE(Trim(TextBox1.Text))
        TextBox1.Text = "" : TextBox2.Text = "1"
        TextBox1.Focus()
    End Sub

    ''' <summary>Miktar kutusu: yalnız sayı; Enter barkod kutusuna döner.</summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Other keys pass only if filtre_s allows them.
        If e.KeyChar = ChrW(13) Then TextBox1.Focus() : e.Handled = True : Exit Sub
        If filtre_s(TextBox2, e.KeyChar) = False Then e.Handled = True
    End Sub

    ''' <summary>Cari kodu: koddan cari bulunur (CARI, başlık); Enter barkoda geçer.</summary>
    Private Sub TextBox14_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox14.LostFocus
        Dim ID As Long = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox14.Text))
        ' An unknown code gives 0 and leaves CARI and the labels as they were.
        If ID = 0 Then Exit Sub
        CARI = ID
        TextBox14.Tag = Trim(Str(CARI))
        Label10.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", CARI)
        bilgi_yaz()
    End Sub

    Private Sub TextBox14_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox14.KeyPress
        ' Moving focus away raises LostFocus, which resolves the typed code.
        If e.KeyChar = ChrW(13) Then TextBox1.Focus() : e.Handled = True
    End Sub

End Class
