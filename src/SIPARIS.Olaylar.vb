' Handles the events of the order window, which has two panels: a search panel that lists orders
' into DGV1, and an order panel (GroupBox1) that edits one order. In the search panel, Listele
' builds the list query, and the selected row can then be opened, deleted or copied to a new
' order. In the order panel, the header boxes look up their ids when focus leaves them, and the
' lines grid XGrid1 places the BIRIMLER unit picker over the focused cell. Button7.Enabled serves
' as the read-only flag: handlers that change data stop when it is False. State shared between
' methods includes GTUR/GID (set by Hizli_Bul), eskibrmfiy/eskiMik (captured when a column gains
' focus) and CSW (raised while code sets the picker's text).
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bul: ComboBox1'deki sipariş türünün, TextBox1 - TextBox2 tarihleri arasındaki siparişlerini DGV1'e listeler
    ''' (işlem no TextBox4, cari TextBox14, onay ComboBox3, kapanma ComboBox6, şubeler CbM_Sube süzer); satır toplamları
    ''' sipdet'ten. Başka pencereler türü, numarayı ve tarihleri verip bunu çağırır.
    ''' </summary>
    Public Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Passing 0 tells Listele to use the search panel's date, number, customer, approval,
        ' closing and branch filters rather than a single id.
        Listele(0)
    End Sub

    ''' <summary>Düzelt: seçili (ya da Hizli_Bul'un verdiği) siparişi açar.</summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        belge_duzelt()
    End Sub

    ''' <summary>
    ''' ComboBox1'deki türün Id numaralı siparişini listeler ve onu düzeltilecek kayıt yapar: ardından
    ''' Button4 (belge_duzelt) o siparişi açar.
    ''' </summary>
    Public Sub Hizli_Bul(ByVal Id As Long)
        ' Listele runs first, so the type stored next is the same ComboBox1 value that the query
        ' used. If no type is chosen, Listele returns early, but GTUR and GID are still assigned.
        Listele(Id)
        GTUR = Val(ComboBox1.SelectedValue & "")
        GID = Id
    End Sub

    ''' <summary>
    ''' Builds one parameterized query for the chosen type and binds the result to DGV1. PRM is a
    ''' flat list of alternating parameter names and values, turned into an array at the end. A
    ''' nonzero Id replaces every other filter with a single-order match.
    ''' </summary>
    Private Sub Listele(ByVal Id As Long)
        Dim TUR As Long = Val(ComboBox1.SelectedValue & "")
        ' A zero type means nothing is chosen, so the method returns before any query and the grid
        ' keeps its old rows.
        If TUR = 0 Then ComboBox1.Focus() : Exit Sub
        Dim PRM As New List(Of Object) From {"@TUR", TUR}
        ' Subquery D sums the lines per order, so Top_Kalan is the ordered total minus the closed
        ' total. Example: lines of 10 and 5 with 4 closed give Top_Mik 15, Top_Kapa 4 and
        ' Top_Kalan 11. The LEFT joins keep orders that have no customer, branch, warehouse or
        ' lines; such orders show nulls in those columns.
        Dim SQL As String = "SELECT M.a_tur, M.a_id, M.a_kod, M.a_bno, M.a_tarih, C.a_kod AS c_kod, C.a_adi AS c_adi, M.a_tuttop, M.a_kesin, M.a_cyansit, M.a_syansit," &
            " D.Top_Kapa, D.Top_Mik, D.Top_Mik - D.Top_Kapa AS Top_Kalan, M.a_ack, S.a_adi AS a_subeadi, A.a_kod AS Depo_Kodu, A.a_adi AS Depo_Adi," &
            " C.a_fadres1 AS c_adr1, C.a_fadres2 AS c_adr2, C.a_fadres3 AS c_adr3, M.a_webonay, M.a_gelsip, M.a_fcari, M.a_fadres1, M.a_fadres2, M.a_fvda, M.a_fvno," &
            " M.a_kapat, M.a_scari, M.a_sadres1, M.a_sadres2, M.a_svda, M.a_svno, M.a_is_odesek, M.a_is_sevsek, M.a_is_ambsek, M.a_is_naksek, M.a_kdvtop" &
            " FROM " & KUL.tper & "sipmas AS M LEFT OUTER JOIN " & KUL.tfrm & "cari AS C ON M.a_cari_id = C.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "sube AS S ON M.a_sube_id = S.a_id LEFT OUTER JOIN " & KUL.tfrm & "ambar AS A ON M.a_ambar_id = A.a_id" &
            " LEFT OUTER JOIN (SELECT a_tur, a_id, SUM(ISNULL(a_mik, 0)) AS Top_Mik, SUM(ISNULL(a_kapamik, 0)) AS Top_Kapa FROM " & KUL.tper & "sipdet GROUP BY a_tur, a_id) AS D" &
            " ON M.a_tur = D.a_tur AND M.a_id = D.a_id WHERE M.a_tur = @TUR"
        If Id <> 0 Then
            SQL &= " AND M.a_id = @ID" : PRM.AddRange({"@ID", Id})
        Else
            ' CDate converts the box text directly; the LostFocus handlers of TextBox1 and
            ' TextBox2 first pass that text through tarih_mi.
            SQL &= " AND M.a_tarih BETWEEN @T1 AND @T2" : PRM.AddRange({"@T1", CDate(TextBox1.Text), "@T2", CDate(TextBox2.Text)})
            If Trim(TextBox4.Text) <> "" Then SQL &= " AND M.a_kod = @KOD" : PRM.AddRange({"@KOD", Trim(TextBox4.Text)})
            If Trim(TextBox14.Text) <> "" Then SQL &= " AND C.a_kod = @CKOD" : PRM.AddRange({"@CKOD", Trim(TextBox14.Text)})
            ' Any ComboBox3 text other than the two approval captions adds no approval filter.
            If ComboBox3.Text = XL_ONAYLI Then SQL &= " AND M.a_kesin = 1"
            If ComboBox3.Text = XL_ONAYSIZ Then SQL &= " AND ISNULL(M.a_kesin, 0) = 0"
            ' Indexes 1 and 3 keep closed orders, 2 and 4 keep open ones, and index 0 adds no
            ' closing filter.
            If ComboBox6.SelectedIndex = 1 Or ComboBox6.SelectedIndex = 3 Then SQL &= " AND M.a_kapat = 1"
            If ComboBox6.SelectedIndex = 2 Or ComboBox6.SelectedIndex = 4 Then SQL &= " AND ISNULL(M.a_kapat, 0) = 0"
            Dim L As New List(Of String)
            ' Each selected branch id gets its own parameter. Example: "3, ,7" yields @S0=3 and
            ' @S1=7, and the blank entry is skipped.
            For Each P As String In CbM_Sube.X_Secilenler("ID").Split(","c)
                If Trim(P) = "" Then Continue For
                ' L.Count is read before the Add to form the name; after the Add, Count - 1 gives
                ' back the same index, so the name and the value stay paired.
                L.Add("@S" & L.Count) : PRM.AddRange({"@S" & (L.Count - 1), CLng(Val(P))})
            Next
            ' With no branch selected, only orders without a branch are listed. Orders without a
            ' branch are also included whenever branches are selected.
            If L.Count = 0 Then
                SQL &= " AND M.a_sube_id IS NULL"
            Else
                SQL &= " AND (M.a_sube_id IN (" & String.Join(", ", L) & ") OR M.a_sube_id IS NULL)"
            End If
        End If
        SQL &= " ORDER BY M.a_tarih, M.a_id"
        FARE(Me, 1)
        DGV1.DataSource = SqlServer.Veritabani.Tablo(B_SQL, SQL, PRM.ToArray())
        FARE(Me, 0)
        ' toplam_bul runs after DataSource is replaced, so it sees the newly loaded rows.
        toplam_bul()
        DGV1.Focus()
    End Sub

    ''' <summary>"..." beside the list's Cari Hesap: the customer whose orders Bul lists (as on the offer form).</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim FORM As New CARI_Y
        FORM.ShowDialog()
        If FORM.KOD <> "" Then
            ' The chosen ID goes into Tag, but Listele filters on the code text in TextBox14
            ' through C.a_kod, not on this Tag.
            TextBox14.Tag = FORM.ID
            TextBox14.Text = FORM.KOD
            Label9.Text = FORM.ADI
        End If
        FORM.Dispose()
        TextBox14.Focus()
    End Sub

    '---------------------------------------------------------------- buttons of the order panel

    ''' <summary>Kaydet: the customer, warehouse and process number are checked before anything is written.</summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' The Tag is resolved again from the text at save time, because the code may have been
        ' typed without the box losing focus. Val of the lookup is 0 when no customer matches the
        ' code.
        TextBox19.Tag = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text))
        If Val(TextBox19.Tag) = 0 Then SORU("Bilgi", "Cari Hesap Kodu Hatalı", "T") : TextBox19.Focus() : Exit Sub

        TextBox12.Tag = Val(VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text))
        If Val(TextBox12.Tag) = 0 Then SORU("Bilgi", "Depo Kodu Hatalı", "T") : TextBox12.Focus() : Exit Sub

        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "İşlem nosu boş olamaz.", "T") : TextBox7.Focus() : Exit Sub
        ' belge_kaydet is reached only after the customer, warehouse and process number have all
        ' passed their checks.
        belge_kaydet(0)
    End Sub

    ''' <summary>İncele: the chosen order is opened read-only.</summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        belge_duzelt()
        ' Disabling both save buttons makes every handler that tests Button7.Enabled treat the
        ' order as read-only: the unit picker, adding lines, TextBox20 input and the close prompt.
        Button7.Enabled = False
        BFis_Kaydet.Enabled = False
    End Sub

    ''' <summary>F5 beside the process number: the next free number (and a document number for a new order).</summary>
    Public Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' An empty process number fetches one through IslemNoGetir; otherwise focus moves on to
        ' the document number.
        If Trim(TextBox7.Text) = "" Then
            IslemNoGetir(0)
        Else
            TextBox8.Focus()
        End If
        ' Only a new record gets a fresh document number from X_Belge_No for the form's type, and
        ' only a new record has its process number made editable.
        If KKON.Text = X_YENI_KAYIT Then
            TextBox8.Text = X_Belge_No(CLng(Val(FTUR.Tag)))
            TextBox7.ReadOnly = False
        End If
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        yeni_belge("Button11")
    End Sub

    ''' <summary>Kapat: back from the order to the list, which is read again.</summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' For a saved order that is still editable, the unconfirmed warning appears unless
        ' parameter "088" is nonzero. Answering no keeps the order panel open.
        If KKON.Text <> X_YENI_KAYIT And Button7.Enabled = True Then
            If Val(Parametre(-1, "088")) = 0 Then
                If SORU("Dikkat", "Belgeyi onaylamadınız. Çıkmak istiyormusunuz?", "HE") = XL_Hayir Then TextBox9.Focus() : Exit Sub
            End If
        End If
        ' A new record that already has a nonzero K_ID asks before leaving without saving.
        If KKON.Text = X_YENI_KAYIT And Val(K_ID.Text) <> 0 Then
            If SORU("Dikkat", "Yeni belgeyi kaydetmeden çıkmak istiyormusunuz?", "HE") = XL_Hayir Then TextBox9.Focus() : Exit Sub
        End If
        ' Belge_Ac receives the order's type and id before the order panel is hidden and the list
        ' is shown again.
        Belge_Ac("SIPARIS", Val(FTUR.Tag), Val(K_ID.Text), 0)
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        GroupBox1.Visible = False
        GroupBox2.Visible = True
        ' The list is refreshed through Button2_Click, and so through Listele(0), only when a type
        ' is chosen.
        If Val(ComboBox1.SelectedValue & "") <> 0 Then Button2_Click(sender, e)
    End Sub

    ''' <summary>Sil: the order chosen in the list, when it is not confirmed, not in use and nothing was delivered on it.</summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' The checks run in order and the first one that fails ends the delete.
        If Kayit_Silebilirmi(Me) = False Then TextBox1.Focus() : Exit Sub
        If DGV1.Rows.Count = 0 Then SORU("Uyarı", "Silinmek istenilen kayıt seçilmemiş", "T") : Exit Sub
        Dim TUR As Long = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_tur")
        Dim ID As Long = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id")
        If TUR = 0 Or ID = 0 Then Exit Sub
        ' The approval flag is read again from the database rather than from the grid, so a change
        ' made since the list was loaded is still seen.
        Dim MAS As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kesin FROM " & KUL.tper & "sipmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        If MAS.Rows.Count = 0 Then SORU("Uyarı", "Silinmek istenilen belge bulunamıyor. Başka bir kullanıcı silmiş olabilir.", "T") : Exit Sub
        If NULN(MAS, 0, "a_kesin") = 1 Then SORU("Uyarı", "Onaylanmış bir kayıt silinemez. Önce onayı kaldırmalısınız.", "T") : Exit Sub
        If Belge_Kilitli_mi("SIPARIS", TUR, ID, 0) Then SORU("Uyarı", "Başkaları tarafından kullanılan bir belgeyi silemezsiniz.", "T") : Exit Sub
        ' Any nonzero sum of a_kapamik blocks the delete. For example, one line with 2 units
        ' closed gives KAPA 2.
        If NULD(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT SUM(ISNULL(a_kapamik, 0)) AS KAPA FROM " & KUL.tper & "sipdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID), 0, "KAPA") <> 0 Then
            SORU("Uyarı", "Sevk edilmiş satırları olan sipariş silinemez.", "T") : Exit Sub
        End If
        If SORU("Dikkat", DGV1.X_NULA(DGV1.X_Secili_Satir, "a_kod") & " nolu sipariş silinecek. Emin misiniz?", "HE") = XL_Hayir Then Exit Sub
        ' The links in sipbag are deleted first, then the lines in sipdet, and the header in
        ' sipmas last.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "sipbag WHERE a_siptur = @TUR AND a_sipid = @ID", "@TUR", TUR, "@ID", ID)
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "sipdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "sipmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        Button2_Click(sender, e)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Button6.Tag = "1"
        ' Dispose does not raise FormClosing, so the removal that FormClosing performs is done
        ' here directly.
        U_YONET.CIKART("Sipariş Takibi")
        Me.Dispose()
    End Sub

    ''' <summary>While an order is open, closing the window closes the order first.</summary>
    Private Sub SIPARIS_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If GroupBox1.Visible = True Then
            ' Closing is cancelled and routed through Button8, so the same unsaved and unconfirmed
            ' questions apply. If those pass, only the order panel closes and the window stays
            ' open; a second close then exits.
            e.Cancel = True
            Button8.PerformClick()
        Else
            U_YONET.CIKART("Sipariş Takibi")
        End If
    End Sub

    '---------------------------------------------------------------- header boxes

    ''' <summary>The "..." beside the customer code: the customer list (F3 on the code box).</summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim D_TB As New CARI_Y
        D_TB.ShowDialog()
        If D_TB.KOD <> "" Then
            TextBox19.Text = D_TB.KOD
            ' Calling the LostFocus handler directly sets the Tag and the name at once, and runs
            ' the account checks.
            TextBox19_LostFocus(sender, e)
        End If
        D_TB.Dispose()
        TextBox19.Focus()
    End Sub

    Public Sub TextBox19_LostFocus(sender As Object, e As EventArgs) Handles TextBox19.LostFocus
        ' Onceki keeps the previous id, so the account checks run only when the box resolves to a
        ' different, existing customer. Example: from 12 to 12, or from 12 to an unknown code (0),
        ' nothing runs.
        Dim Onceki As Long = Val(TextBox19.Tag)
        TextBox19.Tag = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text))
        Label27.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox19.Text)
        If Val(TextBox19.Tag) <> Onceki AndAlso Val(TextBox19.Tag) <> 0 Then Cari_Ack_Kontrol(Val(TextBox19.Tag)) : UYARI_KONTROL(Val(TextBox19.Tag))
    End Sub

    Private Sub TextBox19_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox19.KeyDown
        If e.KeyCode = Keys.F3 Then Button14.PerformClick()
    End Sub

    Private Sub TextBox19_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox19.KeyPress
        ' Enter moves from the customer code to the warehouse code.
        If e.KeyChar = Chr(13) Then e.Handled = True : TextBox12.Focus()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim AMY As New A_YARDIM
        AMY.YUKLE("AMBAR_Y")
        AMY.ShowDialog()
        If AMY.KOD <> "" Then
            TextBox12.Text = AMY.KOD
            ' The chooser's ID is stored directly, so no further lookup is needed.
            TextBox12.Tag = AMY.ID
            Label21.Text = AMY.ADI
        End If
        AMY.Dispose()
        TextBox12.Focus()
    End Sub

    Private Sub TextBox12_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.F3 Then Button12.PerformClick()
    End Sub

    Private Sub TextBox12_LostFocus(sender As Object, e As EventArgs) Handles TextBox12.LostFocus
        ' Here the Tag holds the raw VT_BILGI result without Val; Button7_Click converts it again
        ' on save.
        TextBox12.Tag = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text)
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_adi", TextBox12.Text)
    End Sub

    ''' <summary>The reserve (issuing) warehouse: F3 lists the warehouses, leaving it shows the name.</summary>
    Private Sub TextBox13_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox13.KeyDown
        ' F3 behaves like pressing the chooser button next to the box.
        If e.KeyCode = Keys.F3 Then B_RezDep.PerformClick()
    End Sub

    Private Sub TextBox13_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox13.KeyPress
        ' Enter moves from the reserve warehouse to TextBox9.
        If e.KeyChar = Chr(13) Then e.Handled = True : TextBox9.Focus()
    End Sub

    Private Sub TextBox13_LostFocus(sender As Object, e As EventArgs) Handles TextBox13.LostFocus
        TextBox13.Tag = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox13.Text)
        Label56.Text = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_adi", TextBox13.Text)
    End Sub

    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        ' F5 does the same as the F5 button next to the box.
        If e.KeyCode = Keys.F5 Then Button10_Click(sender, e)
    End Sub

    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        ' Enter moves focus to the button rather than running it.
        If e.KeyChar = Chr(13) Then Button10.Focus() : e.Handled = True
    End Sub

    Private Sub TextBox8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox8.KeyPress
        ' Enter moves from the document number to the order date.
        If e.KeyChar = Chr(13) Then TextBox5.Focus() : e.Handled = True
    End Sub

    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        ' Key handling for the date is delegated to KeyDown_DATE and KeyPress_DATE.
        KeyDown_DATE(TextBox5, e)
    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        KeyPress_DATE(TextBox5, e)
        ' Enter moves on to the delivery date after the date key handling has run.
        If e.KeyChar = Chr(13) Then TextBox3.Focus() : e.Handled = True
    End Sub

    Private Sub TextBox5_LostFocus(sender As Object, e As EventArgs) Handles TextBox5.LostFocus
        ' The typed text is replaced with tarih_mi's form of it.
        TextBox5.Text = tarih_mi(TextBox5)
    End Sub

    ''' <summary>The delivery date, typed as the order date is.</summary>
    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown
        KeyDown_DATE(TextBox3, e)
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        KeyPress_DATE(TextBox3, e)
        ' Enter moves from the delivery date to the customer code.
        If e.KeyChar = Chr(13) Then TextBox19.Focus() : e.Handled = True
    End Sub

    Private Sub TextBox9_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox9.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter jumps to the first row's stock code cell; the empty Catch absorbs a failure
            ' such as the grid having no rows or no skod column.
            Try
                XGrid1.Focus()
                XGrid1.GridView1.FocusedRowHandle = 0
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
            Catch ex As Exception
            End Try
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox20_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox20.KeyPress
        ' In read-only mode every key is swallowed; otherwise filtre_s decides whether the
        ' character is accepted.
        If Button7.Enabled = False Then e.Handled = True : Exit Sub
        If filtre_s(TextBox20, e.KeyChar) = False Then e.Handled = True
    End Sub

    '---------------------------------------------------------------- the search panel

    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        ' These run before a search reads the dates, so CDate in Listele receives tarih_mi's
        ' output.
        TextBox1.Text = tarih_mi(TextBox1)
    End Sub

    Private Sub TextBox2_LostFocus(sender As Object, e As EventArgs) Handles TextBox2.LostFocus
        TextBox2.Text = tarih_mi(TextBox2)
    End Sub

    Private Sub Button2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Button2.KeyPress
        ' Enter on the search button runs the search and marks the key as handled.
        If e.KeyChar = Chr(13) Then e.Handled = True : Button2_Click(sender, e)
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.XGrid_DoubleClick
        ' A double click on the list does the same as the Düzelt button.
        Button4_Click(sender, e)
    End Sub

    ''' <summary>Enter opens the chosen order, Insert starts a new one.</summary>
    Private Sub DGV1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.XGrid_KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Button4_Click(sender, e)
            Case Keys.Insert
                ' Insert on the list starts a new order, as Button3 does.
                Button3_Click(sender, e)
        End Select
    End Sub

    '---------------------------------------------------------------- menus

    Private Sub AlışFaturaListesiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlışFaturaListesiToolStripMenuItem.Click
        HIZ_Alis_faturalari()
    End Sub

    Private Sub SiparişListesiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SiparişListesiToolStripMenuItem.Click
        HIZ_Al_Sip()
    End Sub

    Private Sub VerilenSiparişListesiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerilenSiparişListesiToolStripMenuItem.Click
        HIZ_Ver_Sip()
    End Sub

    Private Sub Label48_Click(sender As Object, e As EventArgs) Handles Label48.Click
        Stok_Miktarlari()
    End Sub

    '---------------------------------------------------------------- the lines grid

    Private Sub XGrid1_Resize(sender As Object, e As EventArgs) Handles XGrid1.Resize
        ' The unit combo sits over a cell, so it is hidden when the grid moves under it.
        BIRIMLER.Visible = False
    End Sub

    ''' <summary>
    ''' Horizontal scrolling moves the cell the picker sits over, so the picker is hidden.
    ''' </summary>
    Private Sub XGrid1_XGrid_LeftCoordChanged(sender As Object, e As EventArgs) Handles XGrid1.XGrid_LeftCoordChanged
        BIRIMLER.Visible = False
    End Sub

    Private Sub XGrid1_XGrid_TopRowChanged(sender As Object, e As EventArgs) Handles XGrid1.XGrid_TopRowChanged
        ' Vertical scrolling moves the cell the picker sits over, so the picker is hidden.
        BIRIMLER.Visible = False
    End Sub

    Private Sub XGrid1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid1.XGrid_RowCellClick
        ' The editor opens on a single click instead of waiting for a second one.
        XGrid1.GridView1.ShowEditor()
    End Sub

    ''' <summary>Delivered lines keep their item; assortment and package lines keep their code and unit.</summary>
    Private Sub XGrid1_XGrid_CellValueChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanging
        Dim str As String = e.Column.Name
        Dim S As Integer = XGrid1.Sec_Sat
        ' HideEditor cancels the edit in progress. The checks use the focused row Sec_Sat, and a
        ' nonzero skar locks the stock code.
        If str = "skod" And XGrid1.X_NULD(S, "skar") <> 0 Then XGrid1.GridView1.HideEditor()
        If XGrid1.X_NULA(S, "a_reftip") = "A" Or XGrid1.X_NULA(S, "a_reftur") = "DPK" Or XGrid1.X_NULA(S, "a_reftur") = "SPK" Then
            If str = "skod" Or str = "sabirim" Then XGrid1.GridView1.HideEditor()
        End If
    End Sub

    Private Sub XGrid1_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid1.XGrid_FocusedColumnChanged
        Satir_Sutun_Degisti()
        ' These are the values the change handler puts back when a price or quantity is refused.
        If e.FocusedColumn Is Nothing Then Exit Sub
        ' The value is captured when the column gains focus, so it is the value from before any
        ' edit.
        If e.FocusedColumn.Name = "sbrmfiy" Then eskibrmfiy = XGrid1.X_NULD(XGrid1.Sec_Sat, "sbrmfiy")
        If e.FocusedColumn.Name = "sbrmmik" Then eskiMik = XGrid1.X_NULD(XGrid1.Sec_Sat, "sbrmmik")
    End Sub

    Private Sub XGrid1_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged
        Satir_Sutun_Degisti()
        ' When the row changes but the column stays the same, the old value is taken again from
        ' the new row.
        Select Case XGrid1.X_Secili_Sutun
            Case "sbrmfiy"
                eskibrmfiy = XGrid1.X_NULD(XGrid1.Sec_Sat, "sbrmfiy")
            Case "sbrmmik"
                eskiMik = XGrid1.X_NULD(XGrid1.Sec_Sat, "sbrmmik")
        End Select
        ' BAS_BILGI runs for the row's stock code only when parameter "109" equals 1.
        If Val(Parametre(-1, "109")) = 1 Then BAS_BILGI(XGrid1.X_NULA(XGrid1.X_Secili_Satir, "skod"), Label45, CLng(Val(TextBox12.Tag)))
    End Sub

    ''' <summary>On the unit column the unit picker opens over the cell with the card's three units.</summary>
    Private Sub Satir_Sutun_Degisti()
        ' The picker is hidden first, so any of the early exits below leaves it closed.
        BIRIMLER.Visible = False
        If Button7.Enabled = False Then Exit Sub
        If XGrid1.GridView1.FocusedColumn Is Nothing Then Exit Sub
        If XGrid1.GridView1.FocusedColumn.Name <> "sabirim" Then Exit Sub
        If XGrid1.X_NULN(XGrid1.X_Secili_Satir, "sid") = 0 Then Exit Sub
        Dim reftur As String = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_reftur")
        ' Package lines keep their unit, so they get no picker.
        If reftur = "SPK" Or reftur = "DPK" Then Exit Sub
        ' The cell rectangle is relative to the grid, so the grid's location is added to place the
        ' picker on the form.
        Dim Kordinat As Rectangle = XGrid1.X_Koordinat(XGrid1.GridView1.FocusedRowHandle, XGrid1.GridView1.FocusedColumn.AbsoluteIndex)
        Dim rTablo As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_birim, a_1birim, a_1brmcar, a_2birim, a_2brmcar FROM " & KUL.tfrm & "stok WHERE a_id = @ID", "@ID", XGrid1.X_NULN(XGrid1.X_Secili_Satir, "sid"))
        BIRIMLER.Items.Clear()
        ' The base unit is shown with factor 1, followed by the card's two alternate units with
        ' their factors. Each name is padded to 30 characters by Yasla; for example, a unit of 12
        ' reads as the padded name plus " 12".
        BIRIMLER.Items.Add(Yasla(NULA(rTablo, 0, "a_birim"), 30, "SOL") & " " & "1")
        BIRIMLER.Items.Add(Yasla(NULA(rTablo, 0, "a_1birim"), 30, "SOL") & " " & NULD(rTablo, 0, "a_1brmcar"))
        BIRIMLER.Items.Add(Yasla(NULA(rTablo, 0, "a_2birim"), 30, "SOL") & " " & NULD(rTablo, 0, "a_2brmcar"))
        BIRIMLER.Location = New Point(Kordinat.X + 1 + XGrid1.Location.X, Kordinat.Y + XGrid1.Location.Y)
        BIRIMLER.Size = New Size(Kordinat.Width, Kordinat.Height)
        BIRIMLER.Visible = True
        BIRIMLER.BringToFront()
        ' CSW is True only while the code sets the picker's text, which marks that change as not
        ' coming from the user.
        CSW = True
        BIRIMLER.Text = Yasla(XGrid1.X_NULA(XGrid1.X_Secili_Satir, "sabirim"), 30, "SOL") & " " & XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sbrmcarp")
        CSW = False
        BIRIMLER.Focus()
    End Sub

    ''' <summary>Keys on the lines grid, as its footer names them: Ins adds a line, F7 shows the stock's quantities, Delete removes the selected lines.</summary>
    Private Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        Grid_Tus(e, False)
    End Sub

    Private Sub XGrid1_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_Text_KeyDown
        ' While a cell is edited, Delete edits its text and does not remove the line.
        Grid_Tus(e, True)
    End Sub

    ''' <summary>
    ''' Duzenleniyor is True when the key comes from the cell editor, so Delete removes lines only
    ''' when no cell is being edited.
    ''' </summary>
    Private Sub Grid_Tus(ByVal e As KeyEventArgs, ByVal Duzenleniyor As Boolean)
        Select Case e.KeyCode
            Case Keys.Insert
                e.Handled = True
                Kalem_Satiri_Ekle()
            Case Keys.F7
                e.Handled = True
                Stok_Miktarlari()
            Case Keys.Delete
                If Not Duzenleniyor Then e.Handled = True : HIZ_Secsil()
        End Select
    End Sub

    ''' <summary>A new empty line at the end of the grid, unless the last one is still empty.</summary>
    Private Sub Kalem_Satiri_Ekle()
        If Button7.Enabled = False Then Exit Sub
        ' A last row with stock id 0 counts as empty, so at most one blank row is left at the end.
        If XGrid1.Rows.Count > 0 AndAlso XGrid1.X_NULN(XGrid1.Rows.Count - 1, "sid") = 0 Then Exit Sub
        XGrid1.GridView1.AddNewRow()
        XGrid1.Focus()
        XGrid1.GridView1.FocusedRowHandle = XGrid1.Rows.Count - 1
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
    End Sub

    ''' <summary>The quantities of the focused line's stock in each warehouse.</summary>
    Private Sub Stok_Miktarlari()
        If XGrid1.Rows.Count = 0 Then Exit Sub
        ' The row is taken from CurrentCell rather than Sec_Sat, and a line without a stock code
        ' opens nothing.
        Dim KOD As String = XGrid1.X_NULA(XGrid1.CurrentCell.RowIndex, "skod")
        If KOD = "" Then Exit Sub
        Dim F_MIK As New STOK_MIKTAR
        F_MIK.BUL_KOD(KOD)
        F_MIK.ShowDialog()
    End Sub

    '---------------------------------------------------------------- stock group update of the chosen lines

    ''' <summary>"Seçilenlerin Gruplarını Güncelle": the group 5 and 6 lists (an empty first choice), as the depot transfer fills them.</summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' Each combo is paired with the table that fills it. The empty first item lets a group be
        ' written as blank.
        For Each G As KeyValuePair(Of ComboBox, String) In {New KeyValuePair(Of ComboBox, String)(C_grup5, "stokgrup5"), New KeyValuePair(Of ComboBox, String)(C_grup6, "stokgrup6")}
            Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_adi FROM " & KUL.tfrm & G.Value & " ORDER BY a_adi")
            G.Key.Items.Clear()
            G.Key.Items.Add("")
            For i As Integer = 0 To DT.Rows.Count - 1
                G.Key.Items.Add(NULA(DT, i, "a_adi"))
            Next
            G.Key.SelectedIndex = 0
        Next
        S_GRP_GUN.Visible = True
        S_GRP_GUN.BringToFront()
    End Sub

    Private Sub B_grup_Kapat_Click(sender As Object, e As EventArgs) Handles B_grup_Kapat.Click
        S_GRP_GUN.Visible = False
    End Sub

    Private Sub B_grup5_Click(sender As Object, e As EventArgs) Handles B_grup5.Click
        Grup_Guncelle("a_grup5", C_grup5)
    End Sub

    Private Sub B_grup6_Click(sender As Object, e As EventArgs) Handles B_grup6.Click
        Grup_Guncelle("a_grup6", C_grup6)
    End Sub

    ''' <summary>Writes the chosen group into the stock cards of the selected lines.</summary>
    Private Sub Grup_Guncelle(ByVal Alan As String, ByVal CB As ComboBox)
        ' Only rows that are selected and have a stock id are updated. The column name Alan is
        ' placed into the SQL text, while the group value goes in as a parameter.
        For Sat As Integer = 0 To XGrid1.RowCount - 1
            If XGrid1.Rows(Sat).Selected AndAlso XGrid1.X_NULN(Sat, "sid") <> 0 Then
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET " & Alan & " = @GRUP WHERE a_id = @ID", "@GRUP", CB.Text, "@ID", XGrid1.X_NULN(Sat, "sid"))
            End If
        Next
        ' One message is shown after all the updates, even when no row was selected.
        SORU("Bilgi", If(Alan = "a_grup5", "Grup 5", "Grup 6") & " Güncellemesi tamamlandı", "T")
        CB.Focus()
    End Sub

    '---------------------------------------------------------------- copying an order

    ''' <summary>Kopyala (and "Fişi Kopyala" on the list): offers to copy the chosen order as a received or a placed order.</summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' The menu opens just below the button.
        ContextMenu1.Show(SimpleButton2, New Point(0, SimpleButton2.Height))
    End Sub

    Private Sub FişiKopyalaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FişiKopyalaToolStripMenuItem.Click
        ' The menu opens at the mouse position within the list.
        ContextMenu1.Show(DGV1, DGV1.PointToClient(Cursor.Position))
    End Sub

    Private Sub SU_MenuItem7_Click(sender As Object, e As EventArgs) Handles SU_MenuItem7.Click
        ' Type 33 is the one Button34 accepts as a received order.
        Siparis_Kopyala(33)
    End Sub

    Private Sub SU_MenuItem8_Click(sender As Object, e As EventArgs) Handles SU_MenuItem8.Click
        ' Type 34 is the type printed with r_siparis.frx.
        Siparis_Kopyala(34)
    End Sub

    ''' <summary>
    ''' Copies the order chosen in the list into a new, unconfirmed and open order of type YTUR with
    ''' the next number of that type and today's date; its lines come along with nothing delivered.
    ''' The list then shows the copy's type.
    ''' </summary>
    Private Sub Siparis_Kopyala(ByVal YTUR As Long)
        If DGV1.Rows.Count = 0 Then SORU("Uyarı", "Kopyalanacak kayıt seçilmemiş", "T") : Exit Sub
        Dim TUR As Long = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_tur")
        Dim ID As Long = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id")
        If TUR = 0 Or ID = 0 Then Exit Sub
        ' SELECT * brings every header column, so the copy keeps all fields except those reset
        ' below.
        Dim MAS As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & KUL.tper & "sipmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        If MAS.Rows.Count = 0 Then SORU("Uyarı", "Kopyalanacak belge bulunamıyor. Başka bir kullanıcı silmiş olabilir.", "T") : Exit Sub
        ' The target type's name comes from the maxid table for YTUR and is shown in the question.
        If SORU("Dikkat", DGV1.X_NULA(DGV1.X_Secili_Satir, "a_kod") & " nolu sipariş " & VT_BILGI(KUL.tper & "maxid", "a_id", "a_adi", YTUR) & " olarak kopyalanacak.", "HE") = XL_Hayir Then Exit Sub
        ' YID comes from TSAY.MAX_FIS_SIP for the target type, and the lines are read in a_sira
        ' order.
        Dim YID As Long = TSAY.MAX_FIS_SIP(YTUR, 1, "")
        Dim DET As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & KUL.tper & "sipdet WHERE a_tur = @TUR AND a_id = @ID ORDER BY a_sira", "@TUR", TUR, "@ID", ID)
        Dim R As DataRow = MAS.Rows(0)
        ' a_kod is the new id padded with zeros to 10 digits; for example, 57 becomes
        ' "0000000057".
        R("a_tur") = YTUR : R("a_id") = YID : R("a_kod") = YID.ToString.PadLeft(10, "0"c)
        R("a_tarih") = Date.Today : R("a_kesin") = 0 : R("a_kapat") = 0 : R("a_websipid") = 0
        ' The header is inserted before its lines; each line keeps its a_sira and every other
        ' column not reset here.
        Satir_Ekle(KUL.tper & "sipmas", R)
        For Each D As DataRow In DET.Rows
            D("a_tur") = YTUR : D("a_id") = YID : D("a_kapamik") = 0 : D("a_kesin") = 0 : D("a_tarih") = Date.Today
            Satir_Ekle(KUL.tper & "sipdet", D)
        Next
        SORU("Bilgi", "Sipariş " & R("a_kod") & " nolu olarak kopyalandı.", "T")
        ' The list switches to the copy's type and is searched with the panel's dates. The copy is
        ' dated today, so it appears only if today lies within that range.
        ComboBox1.SelectedValue = CInt(YTUR)
        Button2_Click(Button2, EventArgs.Empty)
    End Sub

    ''' <summary>Inserts the row R, column by column, into table TABLO.</summary>
    Private Sub Satir_Ekle(ByVal TABLO As String, ByVal R As DataRow)
        ' K collects the column names, P the parameter names @P0, @P1 and so on, and PRM the name
        ' and value pairs. Example: columns a_tur and a_id give "INSERT INTO t (a_tur, a_id)
        ' VALUES (@P0, @P1)". Every column of the row is written, including null ones.
        Dim K As New List(Of String), P As New List(Of String), PRM As New List(Of Object)
        For Each C As DataColumn In R.Table.Columns
            K.Add(C.ColumnName) : P.Add("@P" & P.Count) : PRM.AddRange({P(P.Count - 1), R(C)})
        Next
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & TABLO & " (" & String.Join(", ", K) & ") VALUES (" & String.Join(", ", P) & ")", PRM.ToArray())
    End Sub

End Class
