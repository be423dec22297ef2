' Runs a purchase delivery document form: it allocates or reads a document number, loads line
' items into TGrid1, deletes selected lines, saves, and approves or withdraws approval. Load calls
' yeni_belge and then Button10_Click, which either allocates a new number or reads the existing
' document. KKON.Text equal to X_YENI_KAYIT marks an unsaved new document. Button7.Enabled doubles
' as the approval flag: disabled means approved and locked. H_Hucre and the "bos" column of row 0
' are used repeatedly to park the grid cursor, so the grid must always keep at least one row.
Imports eyaz

Partial Public Class IRSALIYE_ALISB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Document type copied from FTUR.Tag in Button10_Click before a new number is requested.
    ''' </summary>
    Dim TUR As Long

    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents BFis_Kaydet As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents sg1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Joins detail rows in the KUL.tper-prefixed stkgdet table to the KUL.tfrm-prefixed stok table
    ''' on stock id, filtered by type and id. The aliases are the grid's column names: "sid" and
    ''' "sira" are read back by the delete and approve code, and '' literals fill the display-only
    ''' columns bos, S and per_ad. Both filters are Long, so they go into the SQL text as plain
    ''' numbers.
    ''' </summary>
    Public Sub stok_fisi(ByVal belgeTur As Long, ByVal id As Long)
        Dim STR As String
        Dim TBL As New DataTable
        Dim SATIR As Long = 0
        STR = ""
        STR = "SELECT "
        STR = STR & " '' As bos , "
        STR = STR & " " & KUL.tfrm & "stok.a_kod as skod, "
        STR = STR & " " & KUL.tfrm & "stok.a_adi as sadi, "
        STR = STR & " " & KUL.tper & "stkgdet.a_mik as smik, "
        STR = STR & " " & KUL.tfrm & "stok.a_birim as sbrm, "
        STR = STR & " " & KUL.tper & "stkgdet.a_brmfiy as sfiyat, "
        STR = STR & " " & KUL.tper & "stkgdet.a_kdv as skdvo, "
        STR = STR & " " & KUL.tper & "stkgdet.a_isk as sisko, "
        STR = STR & " " & KUL.tper & "stkgdet.a_tutar as stutar, "
        STR = STR & " '' As S , "
        STR = STR & " " & KUL.tper & "stkgdet.a_isktut as sisktut, "
        STR = STR & " " & KUL.tper & "stkgdet.a_kdvtut as skdvtut, "
        STR = STR & " " & KUL.tper & "stkgdet.a_did as sdovtur, "
        STR = STR & " " & KUL.tper & "stkgdet.a_dtut as sdovtut, "
        STR = STR & " " & KUL.tper & "stkgdet.a_dkur as sdovkur, "
        STR = STR & " " & KUL.tper & "stkgdet.a_tur As itur, "
        STR = STR & " " & KUL.tper & "stkgdet.a_id As ino, "
        STR = STR & " " & KUL.tper & "stkgdet.a_kdvtut as tut_kdv, "
        STR = STR & " " & KUL.tper & "stkgdet.a_isktut as tut_isk, "
        STR = STR & " " & KUL.tper & "stkgdet.a_tutar as tut_top, "
        STR = STR & " " & KUL.tper & "stkgdet.a_perid as per_id, "
        STR = STR & " '' as per_ad, "
        STR = STR & " " & KUL.tper & "stkgdet.a_sira as sira, "
        STR = STR & " " & KUL.tper & "stkgdet.a_sirano as sirano, "
        STR = STR & " " & KUL.tper & "stkgdet.a_stok_id as sid "
        STR = STR & " FROM " & KUL.tper & "stkgdet, " & KUL.tfrm & "stok"
        STR = STR & " WHERE "
        STR = STR & " " & KUL.tper & "stkgdet.a_tur = " & belgeTur & " AND "
        STR = STR & " " & KUL.tper & "stkgdet.a_id = " & id & " AND "
        STR = STR & " " & KUL.tper & "stkgdet.a_stok_id = " & KUL.tfrm & "stok.a_id"
        FARE(Me, 1)
        TBL = SQL_TABLO(STR, "T", True, True, True)
        TGrid1.Yukle(TBL)
        FARE(Me, 0)
        ' An empty result still leaves one blank row, because callers index row 0 of the "bos"
        ' column.
        If TGrid1.DGV.Rows.Count = 0 Then TGrid1.DGV.Rows.Add()
    End Sub
    ''' <summary>
    ''' Fills the combo from maxid rows whose a_tur is SGIRS, sorted by a_adi, with a_id as the
    ''' value and a_adi as the display text.
    ''' </summary>
    Public Sub tur_doldur(ByRef cb As ComboBox)
        Dim str As String
        Dim t As New DataTable

        str = "Select a_gc, a_id, a_kod, a_adi"
        str = str & " From " & KUL.tper & "maxid"
        str = str & " Where  a_tur = N'SGIRS'"
        str = str & " Order By a_adi"
        t = SQL_TABLO(str, "T", False, False, False)
        LCD_doldur(t, "a_id", "a_adi", cb)
    End Sub
    ''' <summary>
    ''' Every close request is cancelled and sent through Button8, so the window closes only through
    ''' Button8's confirmations and its own Dispose call.
    ''' </summary>
    Private Sub FATURA_ALISB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
        Button8.PerformClick()
    End Sub
    ''' <summary>
    ''' Order matters: yeni_belge runs before Button10_Click so the document is set up as new before
    ''' a number is allocated. The grid must have a row before H_Hucre is taken from row 0.
    ''' </summary>
    Private Sub STOK_ISLEM_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        TextBox5.Text = TTAR.KTAR(Now.Date.ToShortDateString)
        Grid1_Yukle()
        TGrid1.DGV.BackgroundColor = Color.LightSteelBlue
        ComboBox1.Items.Add(Sozlukde_Bul("Stok Kodu", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Barkod", L_LISAN))
        ComboBox1.Text = Sozlukde_Bul("Barkod", L_LISAN)

        CARI = 1

        bilgi_yaz()
        yeni_belge()
        Button10_Click(sender, e)
        Personel_doldur()
        TGrid1.Focus()
        H_Hucre = TGrid1.DGV.Item("bos", 0)
        TGrid1.DGV.CurrentCell = H_Hucre
        TextBox1.Focus()
        Me.Location = New Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub
    ''' <summary>
    ''' Asks for confirmation in two cases: a saved document that is still unapproved, and a new
    ''' record that already has a nonzero K_ID. Answering No keeps the form open. Otherwise it calls
    ''' Belge_Ac with the type and id, removes the window entry from U_YONET and disposes the form.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If KKON.Text <> X_YENI_KAYIT And Button7.Enabled = True Then
            If SORU("Dikkat", "Belgeyi onaylamadınız. Çıkmak istiyormusunuz?", "HE") = XL_Hayir Then TextBox1.Focus() : Exit Sub
        End If

        If KKON.Text = X_YENI_KAYIT And Val(K_ID.Text) <> 0 Then
            If SORU("Dikkat", "Yeni belgeyi kaydetmeden çıkmak istiyormusunuz?", "HE") = XL_Hayir Then TextBox1.Focus() : Exit Sub
        End If
        Belge_Ac("IRSALIYE", Val(FTUR.Tag), Val(K_ID.Text), 0L)
        Button8.Tag = "1"
        U_YONET.CIKART(Sozlukde_Bul("Hızlı Alış İrsaliyesi", L_LISAN))
        Me.Dispose()
    End Sub
    Private Sub Button6_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs)
        U_YONET.CIKART(Sozlukde_Bul("Hızlı Alış İrsaliyesi", L_LISAN))
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Date key handling runs first; Enter then jumps to Button10 and the key is swallowed.
    ''' </summary>
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        KeyPress_DATE(TextBox5, e)
        If e.KeyChar = ChrW(13) Then
            Button10.Focus()
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        KeyDown_DATE(TextBox5, e)

    End Sub
    ''' <summary>
    ''' A blank TextBox7 means a new document. MAX_FIS_SGIRS supplies the number, K_ID and its Tag
    ''' keep the bare number, and TextBox7 shows it prefixed with KUL.KOD. For example, 15 with KOD
    ''' "A" displays "A-15" while K_ID holds "15". A filled TextBox7 means belge_oku reads the
    ''' existing document.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        TUR = Val(FTUR.Tag)

        If Trim(TextBox7.Text) = "" Then
            GIZLE(True)
            TextBox7.Text = TSAY.MAX_FIS_SGIRS(TUR, 0)
            K_ID.Text = TextBox7.Text
            K_ID.Tag = K_ID.Text
            TextBox7.Text = KUL.KOD & "-" & TextBox7.Text
            TextBox14.Focus()
        Else
            belge_oku()
            TextBox14.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Resets the form, then re-enters Button10_Click, which takes the new-number branch if
    ''' TextBox7 is empty.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        yeni_belge()

        Button10_Click(sender, e)
    End Sub
    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        If e.KeyChar = ChrW(13) Then
            TextBox5.Focus()
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged

    End Sub
    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        If e.KeyChar = ChrW(13) Then
            TextBox5.Focus()
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Last field in the header Enter chain (TextBox19 → TextBox12 → TextBox10 → TextBox9); it
    ''' moves focus to the grid and points H_Hucre at row 0.
    ''' </summary>
    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        If e.KeyChar = ChrW(13) Then
            TGrid1.Focus()
            H_Hucre = TGrid1.DGV.Item("bos", 0)
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' F5 repeats the load-or-allocate step for the number typed in.
    ''' </summary>
    Private Sub TextBox7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F5 Then
            Button10_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Resolves the typed warehouse code: the Tag receives its a_id and Label21 its a_adi.
    ''' </summary>
    Private Sub TextBox12_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.LostFocus
        TextBox12.Tag = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text)
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_adi", TextBox12.Text)
    End Sub
    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            TextBox7.Focus()
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged

    End Sub
    Private Sub TextBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress
        If e.KeyChar = ChrW(13) Then
            TextBox10.Focus()
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Deletes the selected grid lines, but only from a numbered document that is not approved.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim satir As Integer = 0
        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "İşlem nosu boş olamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        If Button7.Enabled = False Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            Exit Sub
        End If
        ' The count is taken first, and SelectedRows(0) is used each pass because removing a row
        ' also drops it from the selection. For example, three selected rows take three passes,
        ' each deleting the first remaining one through T_kalem_sil by its sira value.
        satir = TGrid1.DGV.SelectedRows.Count
        While satir <> 0
            Dim r = TGrid1.DGV.SelectedRows(0)
            T_kalem_sil(Val(r.Cells("sira").Value))
            TGrid1.DGV.Rows.Remove(r)
            satir = satir - 1
        End While

        ' Removing every row would break the row-0 cell lookups below, so one blank row is added
        ' back before totals are recomputed.
        If TGrid1.DGV.Rows.Count <= 0 Then
            TGrid1.DGV.Rows.Add(1)
        End If
        T_TOPLAM_HESAPLA()
        belge_toplam()
        TextBox1.Focus()
        TGrid1.DGV.Focus()
        H_Hucre = TGrid1.DGV.Item("bos", 0)
        TGrid1.DGV.CurrentCell = H_Hucre
    End Sub
    Private Sub TextBox19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox19.KeyPress
        If e.KeyChar = ChrW(13) Then
            TextBox12.Focus()
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.LostFocus
        TextBox5.Text = tarih_mi(TextBox5)
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        belge_kaydet(0)
        TextBox7.Focus()
    End Sub
    ''' <summary>
    ''' Recomputes totals, then formats the value with group separators and two to eight decimals.
    ''' For example, 1234.5 becomes "1,234.50" in an en-US culture.
    ''' </summary>
    Private Sub TextBox20_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20.LostFocus
        T_TOPLAM_HESAPLA()
        TextBox20.Text = Format(Val(TextBox20.Text), "##,##0.#0######")
        belge_toplam()
    End Sub
    ''' <summary>
    ''' Once approved, every keystroke is discarded. Enter recomputes and moves on, and any other
    ''' character is accepted only if filtre_s approves it.
    ''' </summary>
    Private Sub TextBox20_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox20.KeyPress
        If Button7.Enabled = False Then
            e.Handled = True
            Exit Sub
        End If
        If e.KeyChar = ChrW(13) Then
            T_TOPLAM_HESAPLA()
            TextBox7.Focus()
            e.Handled = True
        End If
        If filtre_s(TextBox20, e.KeyChar) = False Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Notes need a saved document id. The dialog gets the displayed number, K_ID in its Tag and
    ''' the document type before not_oku loads existing notes.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belgeye Eknot girilemez. Önce belgeyi kaydedin.", "T")
            Exit Sub
        End If
        Dim E_NOT As New EK_NOTLAR
        E_NOT.TextBox7.Text = TextBox7.Text
        E_NOT.TextBox7.Tag = K_ID.Text
        E_NOT.FTUR.Text = FTUR.Text
        E_NOT.FTUR.Tag = FTUR.Tag
        E_NOT.not_oku()
        E_NOT.ShowDialog()
        TextBox7.Focus()
    End Sub
    Private Sub TextBox10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress
        If e.KeyChar = ChrW(13) Then
            TextBox9.Focus()
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Fields are filled only when the lookup returns a non-empty KOD, so cancelling leaves them
    ''' unchanged.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Dim YAR As New A_YARDIM
        YAR.YUKLE("ODEMEPL_Y")
        YAR.ShowDialog()
        If YAR.KOD <> "" Then
            TextBox10.Text = YAR.KOD
            TextBox10.Tag = YAR.ID
            Label24.Text = YAR.ADI
        End If
        YAR.Dispose()
        TextBox10.Focus()
    End Sub
    Private Sub TextBox10_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button19_Click(sender, e)
            TextBox10.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Resolves the payment plan code the same way TextBox12 resolves warehouses: the id goes to
    ''' the Tag and the name to Label24.
    ''' </summary>
    Private Sub TextBox10_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox10.LostFocus
        TextBox10.Tag = VT_BILGI(KUL.tfrm & "odepln", "a_kod", "a_id", TextBox10.Text)
        Label24.Text = VT_BILGI(KUL.tfrm & "odepln", "a_kod", "a_adi", TextBox10.Text)
    End Sub
    Private Sub TextBox20_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20.GotFocus
        TextBox20.Text = V_SIL(TextBox20.Text)

    End Sub
    ''' <summary>
    ''' Toggles approval. It commits any pending grid edit, then checks for a number, a non-empty
    ''' body, a saved record and the optional account check from parameter "098". The state of
    ''' Button7 then picks whether to withdraw or grant approval.
    ''' </summary>
    Private Sub BFis_Kaydet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFis_Kaydet.Click

        ' Moving the current cell to the "bos" column of the same row ends any edit in progress.
        ' If no cell is current, the exception is deliberately ignored.
        Try
            TGrid1.DGV.Focus()
            H_Hucre = TGrid1.DGV.Item("bos", TGrid1.DGV.CurrentCell.RowIndex)
            TGrid1.DGV.CurrentCell = H_Hucre
        Catch ex As Exception

        End Try

        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "İşlem nosu boş olamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        ' A lone row whose sid is 0 is the blank placeholder row, so the document counts as empty.
        If TGrid1.DGV.Rows.Count = 1 Then
            If Val(TGrid1.DGV.Item("sid", 0).Value) = 0 Then
                SORU("Uyarı", "Boş belge kaydedilemez ve onaylanamaz.", "T")
                TextBox7.Focus()
                Exit Sub
            End If
        End If
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belge onaylanamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        If Val(Parametre(-1, "098")) = 1 Then
            If CariIslemKontrol(Val(TextBox14.Tag), Val(FTUR.Tag)) = False Then
                Exit Sub
            End If
        End If
        ' Withdrawing approval: after Onay_Silebilirmi permits it, the save and both posting calls
        ' run with 0, and the form is unlocked for editing again.
        If Button7.Enabled = False Then
            If Onay_Silebilirmi(Me) = False Then
                TextBox7.Focus()
                Exit Sub
            End If
            belge_kaydet(0)
            belge_yansit(0)
            stok_yansit(0)
            BFis_Kaydet.Text = XL_ONAYLA
            Button7.Enabled = True
            TextBox7.ReadOnly = True
            TextBox7.Focus()
            TGrid1.DGV.ReadOnly = False
            GIZLE(True)
        Else
            If KUL.PRM_BelgeOnay = XL_Hayir Then
                SORU("Uyarı", "Kullanıcınızın Belge Onaylama Hakkı yok.", "T")
                Exit Sub
            End If
            If MaliDonemKontrolPrm = 1 Then
                If MaliDonemKontrol(TextBox5.Text) = False Then
                    Exit Sub
                End If
            End If
            belge_kaydet(1)
            belge_yansit(1)
            stok_yansit(1)
            Button7.Enabled = False
            ' Button23 runs after approval only when CheckBox2 is ticked.
            If CheckBox2.Checked = True Then
                Button23_Click(sender, e)
            End If
            BFis_Kaydet.Text = XL_ONAYIPTAL
            TextBox7.ReadOnly = True
            TGrid1.DGV.ReadOnly = True
            GIZLE(False)
            ' With sg1 ticked, a new document is opened straight away, mirroring the Load sequence
            ' of yeni_belge followed by Button10_Click.
            If sg1.Checked = True Then
                yeni_belge()
                TextBox7.Focus()
                Button10_Click(sender, e)
            End If
        End If
    End Sub
End Class
