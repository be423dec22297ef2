' Writes a stock-out voucher's header and its lines, and keeps the header total in step with the
' lines. T_Kalem_Ekle calls EVRAK_EKLE first while KKON still shows the new-record marker, so the
' header row and its key exist before any line is written. Each line then gets the next free
' a_sira, and the stock and depot counts are posted with GC & "+". stok_fisi reloads the lines
' into DG2, and Toplam_Hesapla sums them back into a_tuttop. Every query keys the header and its
' lines on the same triple: a_gc, which is always GC, plus a_tur and a_id.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class STOK_ISLEM_C
    Inherits System.Windows.Forms.Form

    ''' <summary>Fişin hareket yönü: stok çıkış fişi (stkhmas / stkhdet a_gc).</summary>
    Private Const GC As String = "C"

    ''' <summary>
    ''' Resetting TextBox6.Tag to "0" makes T_Kalem_Ekle refuse another line until a stock is
    ''' resolved again.
    ''' </summary>
    Private Sub Kalem_Temizle()
        TextBox6.Tag = "0" : TextBox6.Text = "" : Label13.Text = ""
        TextBox10.Text = "" : TextBox3.Text = "" : TextBox15.Text = "" : TextBox16.Text = "" : TextBox18.Text = ""
    End Sub

    ''' <summary>Yeni fişin başlığını ekler (tür ComboBox2, numara türün sayacından); True ise fiş artık eski kayıttır.</summary>
    Private Function EVRAK_EKLE() As Boolean
        ' Appending "" before Val turns an empty selection into 0, so a missing type falls into
        ' the warning below.
        Dim TUR As Long = Val(ComboBox2.SelectedValue & "")
        If TUR = 0 Then
            SORU("Uyarı", "Fiş türü seçilmemiş.", "T") : ComboBox2.Focus() : Return False
        End If
        If Val(TextBox12.Tag & "") = 0 Then
            SORU("Uyarı", "Depo seçilmemiş.", "T") : TextBox12.Focus() : Return False
        End If
        ' The id comes from the type's counter. TextBox7 takes it only when the user left the
        ' number empty, so a typed number or one from Button10 is kept.
        Dim ID As Long = TSAY.MAX_FIS_SC(TUR, 1)
        If Trim(TextBox7.Text) = "" Then TextBox7.Text = ID
        ' a_tuttop starts at 0 and is filled later by Toplam_Hesapla. a_cari_id is always 0 on
        ' this form.
        SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stkhmas (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_tuttop," &
            " a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_sube_id) VALUES (@GC, @TUR, @ID, @KOD, @BNO, @ACK, @TAR, 0, @DEPO, 0," &
            " @KUL, @BUGUN, @SAAT, @KUL, @BUGUN, @SAAT, 0, 1, @SUBE)",
            "@GC", GC, "@TUR", TUR, "@ID", ID, "@KOD", TextBox7.Text, "@BNO", TextBox8.Text, "@ACK", TextBox9.Text, "@TAR", CDate(TextBox5.Text),
            "@DEPO", Val(TextBox12.Tag & ""), "@KUL", Val(KUL.KOD), "@BUGUN", Now.Date, "@SAAT", Now.ToShortTimeString, "@SUBE", KUL.ID_SUBE)
        ' K_ID now holds the key that later line inserts and updates use.
        K_ID.Text = ID
        ' Switching KKON to the saved-record marker stops T_Kalem_Ekle and BFis_Kaydet from
        ' inserting the header a second time.
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        ' Type, date and depot are locked because the lines are keyed on the type and store the
        ' date and depot of the header.
        ComboBox2.Enabled = False : TextBox5.Enabled = False : TextBox12.Enabled = False : Button12.Enabled = False
        Return True
    End Function

    ''' <summary>
    ''' Kalem kutularındaki stoğu (TextBox6.Tag, birim BIRIMLER: ad 1-30, çarpan 31-40; işlem miktarı TextBox10,
    ''' ana birim miktarı TextBox18, birim fiyat TextBox15, tutar TextBox16, açıklama TextBox3) fişe yeni satır
    ''' olarak yazar ve stok ile depo çıkış miktarını artırır.
    ''' </summary>
    Public Sub T_Kalem_Ekle()
        ' The first line on a new voucher creates the header. If that is refused (no type or no
        ' depot), no line is written.
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then Exit Sub
        End If
        If Val(TextBox6.Tag & "") = 0 Then
            SORU("Uyarı", "Stok seçilmemiş.", "T") : TextBox6.Focus() : Exit Sub
        End If
        Dim TUR As Long = Val(ComboBox2.SelectedValue & ""), ID As Long = Val(K_ID.Text)
        ' BIRIMLER's text holds the unit name padded to 30 characters, with the multiplier from
        ' character 31 on (built in TextBox6_LostFocus). For example, "KOLI" padded to 30 and
        ' followed by "12" gives IK = 12. An empty text gives 0, which falls back to 1.
        Dim IK As Integer = Val(Trim(Mid(BIRIMLER.Text, 31, 10)))
        If IK = 0 Then IK = 1
        Dim BRM As String = Trim(Mid(BIRIMLER.Text, 1, 30))
        ' TextBox18 holds the base-unit quantity from Satir_Hesapla. When it is empty it is
        ' rebuilt here, so 3 boxes with IK 12 give MIK 36.
        Dim MIK As Double = Val(V_SIL(TextBox18.Text))
        If MIK = 0 Then MIK = Val(V_SIL(TextBox10.Text)) * IK
        Dim SIRA As Long = CLng(Val(SqlServer.Veritabani.Deger(B_SQL, "SELECT MAX(a_sira) FROM " & KUL.tper & "stkhdet WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID",
                                                                "@GC", GC, "@TUR", TUR, "@ID", ID) & "")) + 1
        ' a_brmfiy is the price per base unit: an entered price of 120 per box of 12 is stored as
        ' 10. The a_sbrm* fields keep the unit, multiplier, quantity and price as entered, and
        ' a_tutar is taken from TextBox16 as displayed.
        SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stkhdet (a_gc, a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik," &
            " a_brmfiy, a_tutar, a_ack, a_bloke, a_kesin, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id) VALUES (@GC, @TUR, @ID, @SIRA, @SIRA, @TAR, 0, @STOK, @DEPO, @MIK," &
            " @FIY, @TUT, @ACK, 0, 1, @BRM, @IK, @BMIK, @BFIY, @SUBE)",
            "@GC", GC, "@TUR", TUR, "@ID", ID, "@SIRA", SIRA, "@TAR", CDate(TextBox5.Text), "@STOK", Val(TextBox6.Tag & ""), "@DEPO", Val(TextBox12.Tag & ""),
            "@MIK", MIK, "@FIY", Val(V_SIL(TextBox15.Text)) / IK, "@TUT", Val(V_SIL(TextBox16.Text)), "@ACK", TextBox3.Text, "@BRM", BRM, "@IK", IK,
            "@BMIK", Val(V_SIL(TextBox10.Text)), "@BFIY", Val(V_SIL(TextBox15.Text)), "@SUBE", KUL.ID_SUBE)
        ' The base quantity MIK is posted with "C+". Button13 and Button5 later read a_mik back
        ' and post it with "C-".
        BG.stok_miktar(Val(TextBox6.Tag & ""), MIK, GC & "+")
        BG.depo_stok_miktar(Val(TextBox12.Tag & ""), Val(TextBox6.Tag & ""), MIK, GC & "+")
        Kalem_Temizle()
    End Sub

    ''' <summary>Fişin satırlarını DG2'ye yükler (kolon adları Load'daki alanlardır).</summary>
    Public Sub stok_fisi(ByVal tur As Long, ByVal id As Long)
        ' The aliases must match the field names of the DG2 columns in Load. bos and sec are
        ' constant fillers for the first two columns. Because of the INNER JOIN, a line whose
        ' stock row is missing is not shown.
        Dim SQL As String = "SELECT ' ' AS bos, 0 AS sec, D.a_sira AS sira, D.a_stok_id AS sid, S.a_kod AS skod, S.a_adi AS sadi, D.a_sbrmmik AS sbrmmik," &
            " D.a_sbrm AS sabirim, D.a_sbrmcrp AS sbrmcarp, D.a_sbrmfiy AS sbrmfiy, D.a_mik AS smik, D.a_ack AS sack, D.a_brmfiy AS sfiy, D.a_tutar AS stut" &
            " FROM " & KUL.tper & "stkhdet AS D INNER JOIN " & KUL.tfrm & "stok AS S ON D.a_stok_id = S.a_id" &
            " WHERE D.a_gc = @GC AND D.a_tur = @TUR AND D.a_id = @ID ORDER BY D.a_sira"
        DG2.DataSource = SqlServer.Veritabani.Tablo(B_SQL, SQL, "@GC", GC, "@TUR", tur, "@ID", id)
    End Sub

    ''' <summary>Satır tutarlarının toplamı Label22'ye ve kayıtlı fişin a_tuttop alanına.</summary>
    Public Sub Toplam_Hesapla()
        Dim T As Double = 0
        ' The total is taken from the rows now in DG2, not from the database, so stok_fisi must
        ' run first.
        For S As Integer = 0 To DG2.RowCount - 1
            T += DG2.X_NULD(S, "stut")
        Next
        Label22.Text = Format(T, "##,##0.#0")
        ' A new voucher only updates the label; the header is written only once it is saved and
        ' has a nonzero K_ID.
        If KKON.Text <> X_YENI_KAYIT And Val(K_ID.Text) <> 0 Then
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "stkhmas SET a_tuttop = @TUT WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID",
                "@TUT", T, "@GC", GC, "@TUR", Val(ComboBox2.SelectedValue & ""), "@ID", Val(K_ID.Text))
        End If
    End Sub

End Class
