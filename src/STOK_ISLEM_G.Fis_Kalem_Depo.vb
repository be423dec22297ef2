' Handles the header and lines of a stock entry document, where GC = "G" marks every stkhmas and
' stkhdet row as an entry. KKON.Text is shared state: it is X_YENI_KAYIT until EVRAK_EKLE inserts
' the header, and after that K_ID holds the header id. All later writes use GC, the type in
' ComboBox2 and K_ID as their key. T_Kalem_Ekle saves the header first when needed, then inserts a
' line and raises stock and warehouse quantities through BG. stok_fisi and Toplam_Hesapla then
' reload the grid and store the total. DepoDegistir, SeriLotCikisi and MasrafMerkezleri work only
' on a saved document.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class STOK_ISLEM_G
    Inherits System.Windows.Forms.Form

    ''' <summary>Fişin hareket yönü: stok giriş fişi (stkhmas / stkhdet a_gc).</summary>
    Private Const GC As String = "G"

    ''' <summary>Stok giriş fişi türleri (maxid a_tur = SGFIS).</summary>
    Public Sub tur_doldur(ByRef cb As ComboBox)
        ' The type filter is built from GC, so with GC = "G" the parameter value is "SGFIS". a_id
        ' and a_adi are the column names passed to LCD_doldur along with the combo.
        LCD_doldur(SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tper & "maxid WHERE a_tur = @TUR ORDER BY a_adi", "@TUR", "S" & GC & "FIS"), "a_id", "a_adi", cb)
    End Sub

    ''' <summary>Fiş alanlarını yeni fiş için boşaltır; depo kullanıcının deposudur.</summary>
    Public Sub Yenile(ByVal Yer As String)
        TextBox5.Text = TTAR.KTAR(Date.Now.ToShortDateString)
        TextBox7.Text = "" : TextBox8.Text = "" : TextBox9.Text = "" : K_ID.Text = "" : Label25.Text = ""
        ' The Tag holds the warehouse id that the header and line inserts use. The Text only shows
        ' the code found by a_id.
        TextBox12.Tag = KUL.ID_DEPO
        TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", KUL.ID_DEPO)
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", KUL.ID_DEPO)
        Kalem_Temizle()
    End Sub

    Private Sub Kalem_Temizle()
        ' A Tag of "0" means no stock is chosen. T_Kalem_Ekle and the quantity box's Enter handler
        ' both test Val of this Tag against 0.
        TextBox6.Tag = "0" : TextBox6.Text = "" : Label13.Text = ""
        TextBox10.Text = "" : TextBox3.Text = "" : TextBox15.Text = "" : TextBox16.Text = "" : TextBox18.Text = ""
    End Sub

    ''' <summary>Yeni fişin başlığını ekler (tür ComboBox2, numara türün sayacından); True ise fiş artık eski kayıttır.</summary>
    Public Function EVRAK_EKLE() As Boolean
        ' Appending "" turns a Nothing SelectedValue into an empty string, so Val gives 0 when no
        ' type is chosen.
        Dim TUR As Long = Val(ComboBox2.SelectedValue & "")
        If TUR = 0 Then
            SORU("Uyarı", "Fiş türü seçilmemiş.", "T") : ComboBox2.Focus() : Return False
        End If
        If Val(TextBox12.Tag & "") = 0 Then
            SORU("Uyarı", "Depo seçilmemiş.", "T") : TextBox12.Focus() : Return False
        End If
        ' The header id comes from the type's counter. A number already typed in TextBox7 is kept
        ' as a_kod, and the id is used only when the box is empty.
        Dim ID As Long = TSAY.MAX_FIS_SG(TUR, 1)
        If Trim(TextBox7.Text) = "" Then TextBox7.Text = ID
        ' The header starts with a_tuttop 0, which Toplam_Hesapla fills in later. a_cari_id and
        ' a_bloke are 0 and a_kesin is 1. The creation and modification user, date and time are
        ' the same values.
        SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stkhmas (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_tuttop," &
            " a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_sube_id) VALUES (@GC, @TUR, @ID, @KOD, @BNO, @ACK, @TAR, 0, @DEPO, 0," &
            " @KUL, @BUGUN, @SAAT, @KUL, @BUGUN, @SAAT, 0, 1, @SUBE)",
            "@GC", GC, "@TUR", TUR, "@ID", ID, "@KOD", TextBox7.Text, "@BNO", TextBox8.Text, "@ACK", TextBox9.Text, "@TAR", CDate(TextBox5.Text),
            "@DEPO", Val(TextBox12.Tag & ""), "@KUL", Val(KUL.KOD), "@BUGUN", Now.Date, "@SAAT", Now.ToShortTimeString, "@SUBE", Val(CB_IS_SUBE.SelectedValue & ""))
        K_ID.Text = ID
        ' From here on KKON marks the document as saved, so T_Kalem_Ekle does not insert the
        ' header a second time.
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        ' Type, date and warehouse are locked because the lines are keyed by type and id and copy
        ' the header date and warehouse. After this, the warehouse changes only through
        ' DepoDegistir, which also moves the quantities.
        ComboBox2.Enabled = False : TextBox5.Enabled = False : TextBox12.Enabled = False : Button12.Enabled = False
        Return True
    End Function

    ''' <summary>
    ''' Kalem kutularındaki stoğu (TextBox6.Tag, birim BIRIMLER: ad 1-30, çarpan 31-40; işlem miktarı TextBox10,
    ''' ana birim miktarı TextBox18, birim fiyat TextBox15, tutar TextBox16, açıklama TextBox3) fişe yeni satır
    ''' olarak yazar ve stok ile depo miktarını artırır.
    ''' </summary>
    Public Sub T_Kalem_Ekle()
        ' The first line of a new document saves the header first. If that save is refused, no
        ' line is written.
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then Exit Sub
        End If
        If Val(TextBox6.Tag & "") = 0 Then
            SORU("Uyarı", "Stok seçilmemiş.", "T") : TextBox6.Focus() : Exit Sub
        End If
        Dim TUR As Long = Val(ComboBox2.SelectedValue & ""), ID As Long = Val(K_ID.Text)
        ' BIRIMLER is fixed-width and holds the factor in characters 31-40. A missing or zero
        ' factor becomes 1, so the price division below never divides by zero.
        Dim IK As Integer = Val(Trim(Mid(BIRIMLER.Text, 31, 10)))
        If IK = 0 Then IK = 1
        Dim BRM As String = Trim(Mid(BIRIMLER.Text, 1, 30))
        ' The base-unit quantity comes from TextBox18 when it is set. Otherwise it is the typed
        ' quantity times the factor, for example 5 boxes × 12 = 60.
        Dim MIK As Double = Val(V_SIL(TextBox18.Text))
        If MIK = 0 Then MIK = Val(V_SIL(TextBox10.Text)) * IK
        ' Next line number = MAX(a_sira) + 1. On a document with no lines the result is empty, Val
        ' gives 0, and the first line gets 1.
        Dim SIRA As Long = CLng(Val(SqlServer.Veritabani.Deger(B_SQL, "SELECT MAX(a_sira) FROM " & KUL.tper & "stkhdet WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID",
                                                                "@GC", GC, "@TUR", TUR, "@ID", ID) & "")) + 1
        ' a_sira and a_sirano get the same value. a_mik and a_brmfiy are base-unit figures, and
        ' a_sbrm* keep the selected unit as typed. For example, a price of 120 with factor 12
        ' stores a_brmfiy = 10.
        SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stkhdet (a_gc, a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik," &
            " a_brmfiy, a_tutar, a_ack, a_bloke, a_kesin, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id) VALUES (@GC, @TUR, @ID, @SIRA, @SIRA, @TAR, 0, @STOK, @DEPO, @MIK," &
            " @FIY, @TUT, @ACK, 0, 1, @BRM, @IK, @BMIK, @BFIY, @SUBE)",
            "@GC", GC, "@TUR", TUR, "@ID", ID, "@SIRA", SIRA, "@TAR", CDate(TextBox5.Text), "@STOK", Val(TextBox6.Tag & ""), "@DEPO", Val(TextBox12.Tag & ""),
            "@MIK", MIK, "@FIY", Val(V_SIL(TextBox15.Text)) / IK, "@TUT", Val(V_SIL(TextBox16.Text)), "@ACK", TextBox3.Text, "@BRM", BRM, "@IK", IK,
            "@BMIK", Val(V_SIL(TextBox10.Text)), "@BFIY", Val(V_SIL(TextBox15.Text)), "@SUBE", Val(CB_IS_SUBE.SelectedValue & ""))
        ' GC & "+" gives "G+". The stock total and the warehouse stock are each raised by the base
        ' quantity after the line is inserted.
        BG.stok_miktar(Val(TextBox6.Tag & ""), MIK, GC & "+")
        BG.depo_stok_miktar(Val(TextBox12.Tag & ""), Val(TextBox6.Tag & ""), MIK, GC & "+")
        ' Only the entry fields are cleared. The caller reloads the grid with stok_fisi and
        ' Toplam_Hesapla.
        Kalem_Temizle()
    End Sub

    ''' <summary>Fişin satırlarını DG2'ye yükler (kolon adları Load'daki alanlardır).</summary>
    Public Sub stok_fisi(ByVal tur As Long, ByVal id As Long)
        ' The aliases are the grid's column names, and other methods read rows by them: stut for
        ' totals, sid, sira, skod, sadi and smik for the lot form. Because of the inner join, a
        ' line whose stock row is missing is not listed.
        Dim SQL As String = "SELECT ' ' AS bos, 0 AS sec, D.a_sira AS sira, D.a_stok_id AS sid, S.a_kod AS skod, S.a_adi AS sadi, D.a_sbrmmik AS sbrmmik," &
            " D.a_sbrm AS sabirim, D.a_sbrmcrp AS sbrmcarp, D.a_sbrmfiy AS sbrmfiy, D.a_mik AS smik, D.a_ack AS sack, D.a_brmfiy AS sfiy, D.a_tutar AS stut" &
            " FROM " & KUL.tper & "stkhdet AS D INNER JOIN " & KUL.tfrm & "stok AS S ON D.a_stok_id = S.a_id" &
            " WHERE D.a_gc = @GC AND D.a_tur = @TUR AND D.a_id = @ID ORDER BY D.a_sira"
        DG2.DataSource = SqlServer.Veritabani.Tablo(B_SQL, SQL, "@GC", GC, "@TUR", tur, "@ID", id)
    End Sub

    ''' <summary>Satır tutarlarının toplamı Label25'e ve kayıtlı fişin a_tuttop alanına.</summary>
    Public Sub Toplam_Hesapla()
        Dim T As Double = 0
        For S As Integer = 0 To DG2.RowCount - 1
            ' The total is summed from the grid, not the database, so it reflects the last
            ' stok_fisi load.
            T += DG2.X_NULD(S, "stut")
        Next
        ' For example, 1234.5 is shown as "1,234.50", with separators following the current
        ' culture.
        Label25.Text = Format(T, "##,##0.#0")
        ' The stored total is written only for a saved document that has an id.
        If KKON.Text <> X_YENI_KAYIT And Val(K_ID.Text) <> 0 Then
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "stkhmas SET a_tuttop = @TUT WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID",
                "@TUT", T, "@GC", GC, "@TUR", Val(ComboBox2.SelectedValue & ""), "@ID", Val(K_ID.Text))
        End If
    End Sub

    ''' <summary>
    ''' Kayıtlı fişin deposunu seçilen depoyla değiştirir: satırların miktarı eski depodan düşülüp yenisine
    ''' eklenir, başlık ve satırların a_ambar_id alanı yenilenir.
    ''' </summary>
    Private Sub DepoDegistir()
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belgenin deposu değiştirilemez.", "T") : Exit Sub
        Dim Y As New A_YARDIM
        Y.YUKLE("AMBAR_Y")
        Y.ShowDialog()
        ' ESKI is read from the Tag before it is replaced. A choice of 0 or the same warehouse
        ' changes nothing.
        Dim YENI As Long = Y.ID, ESKI As Long = Val(TextBox12.Tag & "")
        Y.Dispose()
        If YENI = 0 Or YENI = ESKI Then Exit Sub
        Dim TUR As Long = Val(ComboBox2.SelectedValue & ""), ID As Long = Val(K_ID.Text)
        ' Quantities are read from the saved lines, not from the grid.
        Dim D As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_stok_id, a_mik FROM " & KUL.tper & "stkhdet WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID", "@GC", GC, "@TUR", TUR, "@ID", ID)
        For S As Integer = 0 To D.Rows.Count - 1
            ' Each line's base quantity leaves the old warehouse and enters the new one. The stock
            ' total is not touched, because only the location changes.
            BG.depo_stok_miktar(ESKI, NULD(D, S, "a_stok_id"), NULD(D, S, "a_mik"), GC & "-")
            BG.depo_stok_miktar(YENI, NULD(D, S, "a_stok_id"), NULD(D, S, "a_mik"), GC & "+")
        Next
        ' Both header and lines are updated, because line deletion reverses quantities from each
        ' line's own a_ambar_id.
        For Each TB As String In {"stkhmas", "stkhdet"}
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & TB & " SET a_ambar_id = @DEPO WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID", "@DEPO", YENI, "@GC", GC, "@TUR", TUR, "@ID", ID)
        Next
        ' The form fields are refreshed to the new warehouse id, code and name.
        TextBox12.Tag = YENI
        TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", YENI)
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", YENI)
    End Sub

    ''' <summary>Seçili satırın seri / lot kayıtlarını açar (IRSALIYE_AL'daki gibi STOK_LOT_GIR ile).</summary>
    Private Sub SeriLotCikisi()
        If KKON.Text = X_YENI_KAYIT Or DG2.RowCount < 1 Then Exit Sub
        Dim R As Integer = DG2.X_Secili_Satir
        ' A row without a stock id has nothing to open.
        If DG2.X_NULN(R, "sid") = 0 Then Exit Sub
        Dim F As New STOK_LOT_GIR(Nothing)
        F.StartPosition = FormStartPosition.CenterScreen
        F.L_Depo.Text = Label21.Text
        ' The lot form receives the document key (type, id, line number) together with the
        ' warehouse, stock and base quantity of the selected row.
        F.LOT_Depo = Val(TextBox12.Tag & "")
        F.LOT_Fis_Tur = Val(ComboBox2.SelectedValue & "")
        F.LOT_Fis_Id = Val(K_ID.Text)
        F.LOT_Fis_Sira = DG2.X_NULN(R, "sira")
        F.LOT_Stok_Id = DG2.X_NULN(R, "sid")
        F.LOT_Stok_Kodu = DG2.X_NULA(R, "skod")
        F.LOT_Stok_Adi = DG2.X_NULA(R, "sadi")
        F.LOT_Stok_Miktar = DG2.X_NULD(R, "smik")
        F.ShowDialog()
        DG2.Focus()
    End Sub

    ''' <summary>Seçili satırın masraf merkezini ComboBox5'teki merkez yapar (ad 101 karakter, ardından a_id).</summary>
    Private Sub MasrafMerkezleri()
        If KKON.Text = X_YENI_KAYIT Or DG2.RowCount < 1 Then Exit Sub
        ' ComboBox5's text holds the name in the first 101 characters and the id from character
        ' 102, which Val reads. Only the selected row's a_sira is updated, and the message appears
        ' whether or not a row matched.
        SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "stkhdet SET a_masmer = @MER WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA",
            "@MER", Val(Mid(ComboBox5.Text, 102)), "@GC", GC, "@TUR", Val(ComboBox2.SelectedValue & ""), "@ID", Val(K_ID.Text), "@SIRA", DG2.X_NULN(DG2.X_Secili_Satir, "sira"))
        SORU("Bilgi", "Masraf merkezi güncellendi.", "T")
    End Sub

End Class
