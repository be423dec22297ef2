' Hands portfolio cheques and notes to a bank. Listele loads the selectable items into Portfoy,
' which is shared with the grid, and B_KAYIT_Click writes one slip for all ticked rows. For each
' ticked row it adds a detail line, changes the item's status and adds a history entry, then
' reloads the list, so items already given to the bank drop out.
Imports eyaz.eyazdll4

''' <summary>
''' Bankaya Çek / Senet Bordrosu: the portfolio's cheques and notes handed to a bank for
''' collection (Banka Tahsil, slip type 1) or as collateral (Banka Teminat, type 2, a_bloke 1). Kaydet writes the bank
''' slip (bnkbordro) and a line per item ticked (bnkbordrodetay, pointing at the item's
''' bordrodetay row), and sets the item's status, keeping the old one in a_odurum, as the cheque
''' list reads them back when the bank collects or returns the item.
''' </summary>
Public Class CSBNKBORDRO
    ''' <summary>
    ''' Nothing until Listele first succeeds, and B_KAYIT_Click exits silently in that case.
    ''' </summary>
    Private Portfoy As DataTable

    Private Sub CSBNKBORDRO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.DisplayMember = "a_adi"
        ComboBox1.ValueMember = "a_id"
        ComboBox1.DataSource = SQL_TABLO("SELECT a_id, a_adi FROM " & KUL.tfrm & "banka ORDER BY a_kod", "T", False, False, False)
        ComboBox2.Items.AddRange({"Banka Tahsil", "Banka Teminat"})
        ' The index, not the text, decides the slip type in B_KAYIT_Click, so the order of these
        ' two items matters.
        ComboBox2.SelectedIndex = 0
        TbTarih1.TextBox1.Text = TTAR.TARIH
        Listele()
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>The received cheques and notes that are in the portfolio.</summary>
    Private Sub Listele()
        Dim SQL As String
        SQL = "SELECT D.a_tur, D.a_masterid, D.a_id, D.a_portno, D.a_serino, D.a_borclu, D.a_banka, D.a_vadetar, D.a_tutar, B.a_cariid"
        SQL &= " FROM " & KUL.tfrm & "bordrodetay AS D INNER JOIN " & KUL.tfrm & "bordro AS B ON D.a_tur = B.a_tur AND D.a_masterid = B.a_id"
        ' Only received cheques (ÇG) and notes (SG) still in the portfolio and not locked are
        ' listed. A NULL lock counts as unlocked.
        SQL &= " WHERE D.a_tur IN (N'ÇG', N'SG') AND D.a_durum = N'Portföyde' AND COALESCE(D.a_kilit, 0) = 0 ORDER BY D.a_vadetar"
        Try
            Portfoy = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        ' The unbound tick column is added at position 0. Each row is set to False because a
        ' DBNull value would never match "[Seç] = True".
        Portfoy.Columns.Add("Seç", GetType(Boolean)).SetOrdinal(0)
        For Each R As DataRow In Portfoy.Rows
            R("Seç") = False
        Next
        DGV1.DataSource = Portfoy
        For Each K As DataGridViewColumn In DGV1.Columns
            ' Only the tick column is editable, so the data sent to the bank matches what was
            ' read.
            K.ReadOnly = K.Name <> "Seç"
        Next
        ' These columns are hidden but kept, because B_KAYIT_Click writes them into the slip
        ' lines.
        DGV1.Columns("a_cariid").Visible = False
        DGV1.Columns("a_masterid").Visible = False
    End Sub

    Private Sub B_LISTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_LISTE.Click
        Listele()
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim Banka As Long = CLng(Val(If(ComboBox1.SelectedValue, 0).ToString))
        Dim Durum As String = ComboBox2.Text
        Dim Tur As Long = If(ComboBox2.SelectedIndex = 0, 1, 2)
        Dim Id As Long, Adet As Integer = 0
        If Portfoy Is Nothing Then Exit Sub
        ' Commits a tick still being edited in the current cell, otherwise Select would miss it.
        DGV1.EndEdit()
        If Banka = 0 Then SORU("Uyarı", "Banka seçilmemiş.", "T") : Exit Sub
        If Portfoy.Select("[Seç] = True").Length = 0 Then SORU("Uyarı", "Bankaya verilecek evrak seçilmemiş.", "T") : Exit Sub
        Try
            ' The slip number is per slip type: the largest existing number plus 1. With no slips
            ' of that type, MAX is NULL, which becomes 0, so the first number is 1.
            Id = CLng(Val(If(Global.SqlServer.Veritabani.Deger(B_SQL, "SELECT MAX(a_id) FROM " & KUL.tfrm & "bnkbordro WHERE a_tur = @TUR", "@TUR", Tur), 0).ToString)) + 1
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "bnkbordro (a_tur, a_id, a_bnkid, a_bloke) VALUES (@TUR, @ID, @BANKA, @BLOKE)",
                "@TUR", Tur, "@ID", Id, "@BANKA", Banka, "@BLOKE", If(Tur = 2, 1, 0))
            For Each R As DataRow In Portfoy.Select("[Seç] = True")
                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "bnkbordrodetay (a_tur, a_id, a_carid, a_xtur, a_xmasterid, a_xid) VALUES (@TUR, @ID, @CARI, @XTUR, @XMAS, @XID)",
                    "@TUR", Tur, "@ID", Id, "@CARI", R("a_cariid"), "@XTUR", R("a_tur"), "@XMAS", R("a_masterid"), "@XID", R("a_id"))
                ' SET reads the values from before the update, so a_odurum keeps the previous
                ' status, for example "Portföyde", while a_durum becomes the chosen slip type.
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "bordrodetay SET a_odurum = a_durum, a_durum = @DURUM WHERE a_tur = @XTUR AND a_masterid = @XMAS AND a_id = @XID",
                    "@DURUM", Durum, "@XTUR", R("a_tur"), "@XMAS", R("a_masterid"), "@XID", R("a_id"))
                Dim CEK_S As New Cek_Seyir
                CEK_S.C_TUR = CStr(R("a_tur")) : CEK_S.C_MASTERID = CLng(R("a_masterid")) : CEK_S.C_ID = CLng(R("a_id"))
                CEK_S.C_DURUM = Durum : CEK_S.C_TARIH = TbTarih1.TextBox1.Text
                ' The history note records the bank name, the new status and the slip number.
                CEK_S.C_ACIKLAMA = ComboBox1.Text & " / " & Durum & " / Bordro " & Id
                CEK_S.EKLE_cek_seyir()
                Adet += 1
            Next
        Catch ex As Exception
            ' An error ends the loop, and any rows already written stay in place. Adet then counts
            ' only the items processed before the error, and that count is still reported below.
            MKUTU(ex.Message, "T", "Hata")
        End Try
        SORU("Bilgi", Adet & " evrak " & Id & " nolu bordro ile bankaya verildi.", "T")
        ' The items handed over no longer have the status "Portföyde", so they disappear from the
        ' reloaded list.
        Listele()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
