' Handles picking a customer and a stock, going back to the list, and saving a price protocol. The
' customer and stock ids travel in the Metin.Tag of TB_CID and TB_SID, which are filled by a
' lookup dialog, by F3, or by resolving a typed code. Saving validates the fields, then inserts or
' updates the protocol row. It then rebuilds the branch rows and finally marks KKON as an existing
' record, so that a second save updates the same id.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class Stok_Fiy_Prot

    ''' <summary>Cari listesi (TB_CID, F3 de açar).</summary>
    Private Sub BT_CID_Click(sender As Object, e As EventArgs) Handles BT_CID.Click
        Dim CY As New CARI_Y
        CY.ShowDialog()
        ' Only a non-zero id from the dialog replaces the fields. Closing it without a pick keeps
        ' the previous customer.
        If CY.ID <> 0 Then TB_CID.Metin.Tag = CY.ID : TB_CID.Metin.Text = CY.KOD : LB_CID.Text = CY.ADI
        CY.Dispose()
        TB_CID.Focus()
    End Sub

    Private Sub TB_CID_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_CID.xEYAZ_KeyDown
        ' F3 reuses the button handler, so both open the same dialog.
        If e.KeyCode = Keys.F3 Then BT_CID_Click(sender, e)
    End Sub

    ''' <summary>Cari kodu: boşsa cari temizlenir, yoksa kimlik ve ad koddan okunur (TB_SID gibi).</summary>
    Private Sub TB_CID_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TB_CID.xEYAZ_LostFocus
        TB_CID.Metin.Text = Trim(TB_CID.Metin.Text)
        ' An empty code sets the id to 0, which is what the save writes as @CID.
        If TB_CID.Metin.Text = "" Then TB_CID.Metin.Tag = 0 : LB_CID.Text = "" : Exit Sub
        ' The code is matched exactly. The id, code and name are all taken from the returned row.
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_adi FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", TB_CID.Metin.Text)
        TB_CID.Metin.Tag = NULN(T, 0, "a_id")
        TB_CID.Metin.Text = NULA(T, 0, "a_kod")
        LB_CID.Text = NULA(T, 0, "a_adi")
    End Sub

    ''' <summary>Stok listesi (TB_SID, F3 de açar).</summary>
    Private Sub BT_SID_Click(sender As Object, e As EventArgs) Handles BT_SID.Click
        Dim FRM As New STOK_Y
        FRM.ShowDialog()
        ' An empty code means nothing was picked. Otherwise the code-resolving handler fills the
        ' stock id and name.
        If FRM.KOD <> "" Then
            TB_SID.Metin.Text = FRM.KOD
            TB_SID_xEYAZ_LostFocus(sender, e)
        End If
        FRM.Dispose()
        TB_SID.Focus()
    End Sub

    Private Sub TB_SID_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_SID.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then BT_SID_Click(sender, e)
    End Sub

    ''' <summary>Geri dön: listeye döner ve listeyi yeniler ("BF" ile açıldıysa kapanır).</summary>
    Public Sub B_KAPAT_Click(sender As Object, e As EventArgs) Handles B_KAPAT.Click
        ' A form opened with Tag "BF" is disposed here instead of returning to its list.
        If Me.Tag = "BF" Then Me.Tag = "0" : Me.Dispose() : Exit Sub
        ' This uses the same TAB_IZIN gate as Duzelt_Incele. B_BUL then reloads the list so that
        ' saved changes appear.
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        TAB_IZIN = False
        B_BUL.PerformClick()
    End Sub

    ''' <summary>
    ''' Kaydet: alanlar denetlenir (BosDoluKontrol), aynı türde çakışan protokol aranır (VarmiYokmu); yeni protokol
    ''' sıradaki kimlikle eklenir, kayıtlı protokol güncellenir. Seçilmeyen stok grubu seviyeleri NULL kalır
    ''' (çakışma sorgusu öyle arar); seviye seçilen grup derinliğidir. Geçerli şubeler stokfiyprosube'ye yazılır.
    ''' </summary>
    Public Sub B_KAYDET_Click(sender As Object, e As EventArgs) Handles B_KAYDET.Click
        If BosDoluKontrol() = False Then Exit Sub
        ' Either bad date stops the save before anything is written.
        If Not IsDate(TB_BTAR.TextBox1.Text) Or Not IsDate(TB_STAR.TextBox1.Text) Then MKUTU("Tarih hatalı.", "T", "Uyarı") : TB_BTAR.Focus() : Exit Sub
        ' For example, an empty Tag gives Val("") = 0, so the record is treated as new even if
        ' KKON shows the old-record text.
        Dim YENI As Boolean = (KKON.Text = X_YENI_KAYIT Or Val(KKON.Tag & "") = 0)
        If VarmiYokmu(If(YENI, "YENI", "ESKI")) = False Then Exit Sub
        Dim GRUP() As Object = {DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value}
        Dim SEVIYE As Integer = 0
        ' When "all stock" is checked, every group stays NULL and the level stays 0. For example,
        ' with G1 chosen, G2_1 non-zero, and G3_1 and G4_1 zero, GRUP becomes {G1, G2, NULL, NULL}
        ' and the level is 2.
        If CheckBox2.Checked = False And Val(SGruplar1.G1.SelectedValue) <> 0 Then
            GRUP(0) = SGruplar1.G1.Text : SEVIYE = 1
            If Val(SGruplar1.G2_1.Text) <> 0 Then GRUP(1) = SGruplar1.G2.Text : SEVIYE = 2
            If Val(SGruplar1.G3_1.Text) <> 0 Then GRUP(2) = SGruplar1.G3.Text : SEVIYE = 3
            If Val(SGruplar1.G4_1.Text) <> 0 Then GRUP(3) = SGruplar1.G4.Text : SEVIYE = 4
        End If
        Dim ID As Long = Val(KKON.Tag & "")
        ' The new id is the current maximum plus one. On an empty table, MAX gives NULL, which
        ' becomes "" and then 0, so the id is 1.
        If YENI Then ID = CLng(Val(SqlServer.Veritabani.Deger(B_SQL, "SELECT MAX(a_id) FROM " & KUL.tfrm & "stokfiypro") & "")) + 1
        ' The price list is stored as its combo index, and the check boxes as 1.0 or 0.0.
        ' Duzelt_Incele reads them back as an index and as a comparison with 1.
        Dim PRM As Object() = {"@ID", ID, "@KOD", Trim(TM_KOD.Metin.Text), "@ADI", TM_ADI.Metin.Text, "@BTAR", CDate(TB_BTAR.TextBox1.Text), "@STAR", CDate(TB_STAR.TextBox1.Text),
            "@TUR", ComboBox1.Text, "@CID", CLng(Val(TB_CID.Metin.Tag & "")), "@CGRUP", TM_CGRUP.Text, "@SID", CLng(Val(TB_SID.Metin.Tag & "")),
            "@G1", GRUP(0), "@G2", GRUP(1), "@G3", GRUP(2), "@G4", GRUP(3), "@G5", If(TextBox81.Text = "", DBNull.Value, CObj(TextBox81.Text)),
            "@FPOL", CDbl(ComboBox4.SelectedIndex), "@FIY", TN_SFIY.D_Deger, "@TCARI", If(CheckBox1.Checked, 1.0, 0.0), "@TSTOK", If(CheckBox2.Checked, 1.0, 0.0),
            "@SEV", SEVIYE, "@I0", TNsayi1.D_Deger, "@I1", TNsayi2.D_Deger, "@I2", TNsayi3.D_Deger, "@I3", TNsayi4.D_Deger, "@I4", TNsayi5.D_Deger, "@I5", TNsayi6.D_Deger}
        If YENI Then
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stokfiypro (a_id, a_key, a_kod, a_adi, a_btarih, a_starih, a_tur, a_cari_id, a_cgrup, a_stok_id," &
                " a_grup1, a_grup2, a_grup3, a_grup4, a_grup5, a_fiypol, a_fiyat, a_tumcari, a_tumstok, a_seviye, a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5)" &
                " VALUES (@ID, N'', @KOD, @ADI, @BTAR, @STAR, @TUR, @CID, @CGRUP, @SID, @G1, @G2, @G3, @G4, @G5, @FPOL, @FIY, @TCARI, @TSTOK, @SEV, @I0, @I1, @I2, @I3, @I4, @I5)", PRM)
        Else
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stokfiypro SET a_kod = @KOD, a_adi = @ADI, a_btarih = @BTAR, a_starih = @STAR, a_tur = @TUR," &
                " a_cari_id = @CID, a_cgrup = @CGRUP, a_stok_id = @SID, a_grup1 = @G1, a_grup2 = @G2, a_grup3 = @G3, a_grup4 = @G4, a_grup5 = @G5, a_fiypol = @FPOL," &
                " a_fiyat = @FIY, a_tumcari = @TCARI, a_tumstok = @TSTOK, a_seviye = @SEV, a_isk = @I0, a_isk1 = @I1, a_isk2 = @I2, a_isk3 = @I3, a_isk4 = @I4, a_isk5 = @I5" &
                " WHERE a_id = @ID", PRM)
        End If
        ' Branch rows are deleted and rebuilt from the current selection, so a deselected branch
        ' is removed. Empty or zero entries in the list are skipped.
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "stokfiyprosube WHERE a_pro_id = @ID", "@ID", ID)
        For Each S As String In CbM_Sube.X_Secilenler("ID").Split(","c)
            If Val(S) = 0 Then Continue For
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stokfiyprosube (a_pro_id, a_sube_id) VALUES (@ID, @SUBE)", "@ID", ID, "@SUBE", CLng(Val(S)))
        Next
        ' Marking the record as existing with its id makes the next save update it rather than
        ' insert another row.
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        KKON.Tag = ID
        MKUTU("Kayıt Tamamlandı.", "T", "Bilgi")
    End Sub

End Class
