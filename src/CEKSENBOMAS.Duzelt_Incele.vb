' Duzelt_Incele takes the id it is given, or the current row of XGrid1 when given 0. It reads the
' slip header with its type name, customer and bank, and fills the slip tab's fields. It then sets
' islemCS and loads the lines through Satirlar_Yukle. Edit mode and view mode differ here only in
' whether the Save button is visible. B_KAPAT returns to the list tab through the same TAB_IZIN
' guard.
Imports eyaz
Imports eyaz.eyazdll4

''' <summary>
''' The cheque / note slip's missing members: Duzelt_Incele opens a saved slip (csbmas with its
''' lines csbdet and their cards cskart) on the slip tab, for editing ("D") or viewing ("I"), as the
''' card form (CEKSENKART) asks; the tab changes only through the code (TAB_IZIN).
''' </summary>
Partial Public Class CEKSENBOMAS

    Public Sub Duzelt_Incele(ByVal DI As String, ByVal ID As Long)
        Dim DT As DataTable
        If ID = 0 Then
            Try
                ' Reading the current row can throw when nothing is selected; that case counts as
                ' id 0.
                ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
            Catch ex As Exception
                ID = 0
            End Try
        End If
        If ID = 0 Then MKUTU("Düzeltilmek / İncelenmek istenilen kayıt seçilmemiş.", "T", "Uyarı") : Exit Sub
        DT = SqlServer.Veritabani.Tablo(B_SQL, "SELECT m.a_id, m.a_tur, m.a_kod, m.a_aciklama, m.a_istar, m.a_tutar, m.a_cid, m.a_bid, m.a_subeid, m.a_kesin," &
            " t.a_adi AS tur_adi, c.a_kod AS c_kod, c.a_adi AS c_adi, b.a_kod AS b_kod, b.a_adi AS b_adi" &
            " FROM " & KUL.tper & "csbmas m LEFT OUTER JOIN " & KUL.tper & "maxid t ON m.a_tur = t.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "cari c ON m.a_cid = c.a_id LEFT OUTER JOIN " & KUL.tfrm & "banka b ON m.a_bid = b.a_id" &
            " WHERE m.a_id = @ID", "@ID", ID)
        If DT.Rows.Count = 0 Then MKUTU("Düzeltilmek / İncelenmek istenilen kayıt bulunamıyor.", "T", "Uyarı") : Exit Sub

        ' TAB_IZIN is set only around the change, so Selecting lets this switch through. It is
        ' reset straight after, so the user's own tab clicks stay blocked.
        TAB_IZIN = True : Me.TabControl1.SelectedTab = Me.TabControl1.TabPages(1) : TAB_IZIN = False
        Me.B_KAYDET.Visible = (DI = "D")
        KKON.Text = "ESKİ KAYIT"
        KKON.ForeColor = Color.Red
        ' KKON.Tag holds the slip id. Save, Confirm and the line handlers read it, and a non-zero
        ' value means the slip is saved.
        KKON.Tag = NULN(DT, 0, "a_id")
        FTUR.Tag = NULN(DT, 0, "a_tur")
        FTUR.Text = NULA(DT, 0, "tur_adi")
        TM_KOD.Metin.Text = NULA(DT, 0, "a_kod")
        TM_ADI.Metin.Text = NULA(DT, 0, "a_aciklama")
        TB_ISTAR.TextBox1.Text = TTAR.KTAR(NULA(DT, 0, "a_istar"))
        TB_CID.Tag = NULN(DT, 0, "a_cid")
        TB_CID.Metin.Text = NULA(DT, 0, "c_kod")
        LB_CID.Text = NULA(DT, 0, "c_adi")
        TB_BID.Tag = NULN(DT, 0, "a_bid")
        TB_BID.Metin.Text = NULA(DT, 0, "b_kod")
        LB_BID.Text = NULA(DT, 0, "b_adi")
        L_TUTAR.Text = Format(NULD(DT, 0, "a_tutar"), "###,##0.00")
        ' The button's text doubles as the confirmed flag: the other handlers compare B_ONAY.Text
        ' with XL_ONAYIPTAL before they allow a change.
        If NULN(DT, 0, "a_kesin") <> 0 Then B_ONAY.Text = XL_ONAYIPTAL Else B_ONAY.Text = XL_ONAYLA

        ' This uses the same parity rule as a new slip: type 102 gives "C" and type 101 gives "S".
        islemCS = If(NULN(DT, 0, "a_tur") Mod 2 = 0, "C", "S")
        Satirlar_Yukle(ID)
    End Sub

    Private Sub TabControl1_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' The slip tab opens only through the list's buttons, which set TAB_IZIN around the change.
        If TAB_IZIN = False Then e.Cancel = True
    End Sub

    Private Sub B_KAPAT_Click(sender As Object, e As EventArgs) Handles B_KAPAT.Click
        TAB_IZIN = True : Me.TabControl1.SelectedTab = Me.TabControl1.TabPages(0) : TAB_IZIN = False
    End Sub

    Private Sub B_CIKIS_Click(sender As Object, e As EventArgs) Handles B_CIKIS.Click
        Me.Close()
    End Sub

    Private Sub B_DUZELT_Click(sender As Object, e As EventArgs) Handles B_DUZELT.Click
        Duzelt_Incele("D", 0)
    End Sub

    Private Sub B_INCELE_Click(sender As Object, e As EventArgs) Handles B_INCELE.Click
        Duzelt_Incele("I", 0)
    End Sub

    Private Sub XGrid1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid1.XGrid_DoubleClick
        Duzelt_Incele("I", 0)
    End Sub

End Class
