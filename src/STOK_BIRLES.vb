''' <summary>
''' Merges one stock card into another. The user picks a source and a target stock by code, either
''' by typing it or through the STOK_Y picker (button or F3), and each code box's Tag holds the
''' resolved id. Button3 checks the two ids and asks for confirmation. It then repoints each detail
''' table's stock column from source to target. Per-warehouse stokdeg rows and the stok master
''' totals are added into the target and zeroed on the source.
''' </summary>
Public Class STOK_BIRLES

    Private Sub B_CIK_Click(sender As System.Object, e As System.EventArgs) Handles B_CIK.Click
        ' The form is disposed, not hidden, so this instance cannot be shown again after the
        ' click.
        B_CIK.Tag = "1"
        Me.Dispose()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Marking the key handled keeps the Enter character out of the box, and focus jumps to the
        ' target code box.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            Me.TextBox3.Focus()
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Opens the stock picker modally with an empty STU. The chosen row's KOD, ID and ADI are
        ' read back after it closes.
        Dim T1 As STOK_Y = New STOK_Y
        T1.STU = ""
        T1.ShowDialog()
        ' The source fields are only overwritten when the picker returns a non-empty code, so they
        ' keep their earlier values otherwise.
        If T1.KOD <> "" Then
            TextBox1.Text = T1.KOD
            TextBox1.Tag = T1.ID
            TextBox2.Text = T1.ADI
        End If
        T1.Dispose()
        ' Focus returns to the code box, so leaving it later fires TextBox1_LostFocus, which
        ' resolves Tag and name again from the code now in the box.
        TextBox1.Focus()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Same flow as Button1_Click, but it fills the target fields, TextBox3 and TextBox4.
        Dim T1 As STOK_Y = New STOK_Y
        T1.STU = ""
        T1.ShowDialog()
        If T1.KOD <> "" Then
            TextBox3.Text = T1.KOD
            TextBox3.Tag = T1.ID
            TextBox4.Text = T1.ADI
        End If
        T1.Dispose()
        TextBox3.Focus()
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        ' Enter on the target code box moves focus to Button3, which completes the source, target,
        ' run keyboard path.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            Button3.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' F3 reuses the picker of Button1_Click, passing the key event arguments through as its
        ' EventArgs.
        If e.KeyCode = Keys.F3 Then
            Button1_Click(sender, e)
            TextBox1.Focus()
        End If
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button2_Click(sender, e)
            TextBox3.Focus()
        End If
    End Sub

    Private Sub TextBox1_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox1.LostFocus
        ' The id that Button3 later reads from Tag comes from this lookup of the typed code in the
        ' stock table. A code typed by hand therefore gets its id only when focus leaves the box.
        TextBox1.Tag = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "stok", "a_kod", "a_id", TextBox1.Text)
        TextBox2.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "stok", "a_kod", "a_adi", TextBox1.Text)
    End Sub

    Private Sub TextBox3_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox3.LostFocus
        ' Resolves the target id and name from the typed target code, just as TextBox1_LostFocus
        ' does for the source.
        TextBox3.Tag = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "stok", "a_kod", "a_id", TextBox3.Text)
        TextBox4.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "stok", "a_kod", "a_adi", TextBox3.Text)
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim sorgu As String
        Dim ka, he, i As Int64
        Dim dt As DataTable = New DataTable
        Dim dt1 As DataTable = New DataTable

        ' The ids come from the Tags set by the pickers or the LostFocus lookups.
        ka = Val(TextBox1.Tag)
        he = Val(TextBox3.Tag)
        ' The equality test runs first, so when neither code resolved and both ids are 0, the user
        ' sees the "same stock" message rather than an invalid-source one.
        If ka = he Then
            eyaz.eyazdll4.SORU("Bilgi", "Kaynak stok ve Hedef stok aynı olamz.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If ka = 0 Then
            eyaz.eyazdll4.SORU("Bilgi", "Kaynak stok hatalı", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If he = 0 Then
            eyaz.eyazdll4.SORU("Bilgi", "Hedef stok hatalı", "T")
            TextBox3.Focus()
            Exit Sub
        End If
        ' The prompt reads source code, translated phrase, target code, translated phrase. An
        ' answer equal to XL_Hayir aborts before any table is changed.
        If eyaz.eyazdll4.SORU("Dikkat", TextBox1.Text & eyaz.eyazdll4.Sozlukde_Bul(" stok hareket bilgileri ", eyaz.eyazdll4.L_LISAN) & TextBox3.Text & eyaz.eyazdll4.Sozlukde_Bul(" stoğuna aktarılacaktır", eyaz.eyazdll4.L_LISAN), "HE") = eyaz.eyazdll4.XL_Hayir Then
            TextBox1.Focus()
            Exit Sub
        End If

        ' This call with 1 is paired with FARE(Me, 0) after the last statement below.
        eyaz.eyazdll4.FARE(Me, 1)

        sorgu = ""
        ' Each statement below moves every row that points at the source id onto the target id in
        ' one table. Rows keep their other values, so the source's movements show up under the
        ' target.
        sorgu = "Update " & eyaz.eyazdll4.KUL.tper & "sipdet"
        sorgu = sorgu & " SET a_stok_id = " & he & ""
        sorgu = sorgu & " WHERE a_stok_id = " & ka & ""
        eyaz.eyazdll4.SQL_KOS(sorgu, False)

        sorgu = ""
        sorgu = "Update " & eyaz.eyazdll4.KUL.tper & "stkcdet"
        sorgu = sorgu & " SET a_stok_id = " & he & ""
        sorgu = sorgu & " WHERE a_stok_id = " & ka & ""
        eyaz.eyazdll4.SQL_KOS(sorgu, False)

        sorgu = ""
        sorgu = "Update " & eyaz.eyazdll4.KUL.tper & "stkgdet"
        sorgu = sorgu & " SET a_stok_id = " & he & ""
        sorgu = sorgu & " WHERE a_stok_id = " & ka & ""
        eyaz.eyazdll4.SQL_KOS(sorgu, False)


        sorgu = ""
        sorgu = "Update " & eyaz.eyazdll4.KUL.tper & "stkhdet"
        sorgu = sorgu & " SET a_stok_id = " & he & ""
        sorgu = sorgu & " WHERE a_stok_id = " & ka & ""
        eyaz.eyazdll4.SQL_KOS(sorgu, False)

        sorgu = ""
        sorgu = "Update " & eyaz.eyazdll4.KUL.tper & "uagacdet"
        sorgu = sorgu & " SET a_stok_id = " & he & ""
        sorgu = sorgu & " WHERE a_stok_id = " & ka & ""
        eyaz.eyazdll4.SQL_KOS(sorgu, False)

        sorgu = ""
        ' These two statements match a_cari_id rather than a_stok_id, using the same source and
        ' target ids.
        sorgu = "Update " & eyaz.eyazdll4.KUL.tper & "uagacdet"
        sorgu = sorgu & " SET a_cari_id = " & he & ""
        sorgu = sorgu & " WHERE a_cari_id = " & ka & ""
        eyaz.eyazdll4.SQL_KOS(sorgu, False)

        sorgu = ""
        sorgu = "Update " & eyaz.eyazdll4.KUL.tper & "uagacmas"
        sorgu = sorgu & " SET a_cari_id = " & he & ""
        sorgu = sorgu & " WHERE a_cari_id = " & ka & ""
        eyaz.eyazdll4.SQL_KOS(sorgu, False)


        sorgu = ""
        sorgu = "Update " & eyaz.eyazdll4.KUL.tper & "stsaydet"
        sorgu = sorgu & " SET a_stok_id = " & he & ""
        sorgu = sorgu & " WHERE a_stok_id = " & ka & ""
        eyaz.eyazdll4.SQL_KOS(sorgu, False)

        sorgu = ""
        sorgu = "Update " & eyaz.eyazdll4.KUL.tper & "tekdet"
        sorgu = sorgu & " SET a_stok_id = " & he & ""
        sorgu = sorgu & " WHERE a_stok_id = " & ka & ""
        eyaz.eyazdll4.SQL_KOS(sorgu, False)

        sorgu = ""
        ' Alternatifstok is rewritten on both a_stokid and a_stokal, so the source is replaced
        ' whether it is the main stock or the alternative.
        sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "Alternatifstok"
        sorgu = sorgu & " SET a_stokid = " & he & ""
        sorgu = sorgu & " WHERE a_stokid = " & ka & ""
        eyaz.eyazdll4.SQL_KOS(sorgu, False)

        sorgu = ""
        sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "Alternatifstok"
        sorgu = sorgu & " SET a_stokal = " & he & ""
        sorgu = sorgu & " WHERE a_stokal = " & ka & ""
        eyaz.eyazdll4.SQL_KOS(sorgu, False)

        sorgu = ""
        sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "dtransdet"
        sorgu = sorgu & " SET a_stokid = " & he & ""
        sorgu = sorgu & " WHERE a_stokid = " & ka & ""
        eyaz.eyazdll4.SQL_KOS(sorgu, False)

        sorgu = ""
        sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "emnt_stkhdet"
        sorgu = sorgu & " SET a_stokid = " & he & ""
        sorgu = sorgu & " WHERE a_stokid = " & ka & ""
        eyaz.eyazdll4.SQL_KOS(sorgu, False)

        sorgu = ""
        sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "Teklifdet"
        sorgu = sorgu & " SET a_stok_id = " & he & ""
        sorgu = sorgu & " WHERE a_stok_id = " & ka & ""
        eyaz.eyazdll4.SQL_KOS(sorgu, False)


        sorgu = ""
        ' The source's per-warehouse rows are read once, before any stokdeg change. The amounts
        ' merged below are the values read here.
        sorgu = "SELECT a_ambid, a_id, a_giren, a_cikan, a_kalan"
        sorgu = sorgu & " FROM " & eyaz.eyazdll4.KUL.tfrm & "stokdeg"
        sorgu = sorgu & " WHERE(a_id = " & ka & ")"
        dt = eyaz.eyazdll4.SQL_TABLO(sorgu, "T", False, False, False)

        For i = 0 To dt.Rows.Count - 1

            ' When the target has no row for this warehouse, the source row is handed over to the target.
            If SqlServer.Veritabani.Calistir(eyaz.eyazdll4.B_SQL, "UPDATE " & eyaz.eyazdll4.KUL.tfrm & "stokdeg SET a_id = @HE WHERE a_id = @KA AND a_ambid = @AMB" &
                " AND NOT EXISTS (SELECT 1 FROM " & eyaz.eyazdll4.KUL.tfrm & "stokdeg AS D WHERE D.a_id = @HE AND D.a_ambid = @AMB)",
                "@HE", he, "@KA", ka, "@AMB", eyaz.eyazdll4.NULN(dt, i, "a_ambid")) > 0 Then Continue For

            ' This point is reached only when the move above changed no row, meaning the target
            ' already has this warehouse. For example, source warehouse 3 has giren 10, cikan 4
            ' and kalan 6, and the target has kalan 2. The target becomes kalan 8, with giren
            ' increased by 10 and cikan by 4.
            sorgu = ""
            sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "stokdeg"
            sorgu = sorgu & " SET "
            sorgu = sorgu & " a_giren = a_giren + " & eyaz.eyazdll4.NULD(dt, i, "a_giren") & ", "
            sorgu = sorgu & " a_cikan = a_cikan + " & eyaz.eyazdll4.NULD(dt, i, "a_cikan") & ", "
            sorgu = sorgu & " a_kalan = a_kalan + " & eyaz.eyazdll4.NULD(dt, i, "a_kalan") & ""
            sorgu = sorgu & " WHERE (a_id = " & he & ") AND (a_ambid = " & eyaz.eyazdll4.NULN(dt, i, "a_ambid") & ")"
            eyaz.eyazdll4.SQL_KOS(sorgu, False)

            ' The source row is kept but zeroed, so its figures are not counted under both stocks.
            sorgu = ""
            sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "stokdeg"
            sorgu = sorgu & " SET "
            sorgu = sorgu & " a_giren = 0 , "
            sorgu = sorgu & " a_cikan = 0 , "
            sorgu = sorgu & " a_kalan = 0 "
            sorgu = sorgu & " WHERE (a_id = " & ka & ") AND (a_ambid = " & eyaz.eyazdll4.NULN(dt, i, "a_ambid") & ")"
            eyaz.eyazdll4.SQL_KOS(sorgu, False)

        Next

        sorgu = ""
        ' The master totals follow the same add-then-zero pattern, using row 0 of the source's
        ' stok row.
        sorgu = "SELECT  a_id, a_giren, a_cikan, a_kalan"
        sorgu = sorgu & " FROM " & eyaz.eyazdll4.KUL.tfrm & "stok"
        sorgu = sorgu & " WHERE(a_id = " & ka & ")"
        dt = eyaz.eyazdll4.SQL_TABLO(sorgu, "T", False, False, False)

        sorgu = ""
        sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "stok"
        sorgu = sorgu & " SET  "
        sorgu = sorgu & " a_giren = a_giren + " & eyaz.eyazdll4.NULD(dt, 0, "a_giren") & ", "
        sorgu = sorgu & " a_cikan = a_cikan + " & eyaz.eyazdll4.NULD(dt, 0, "a_cikan") & ", "
        sorgu = sorgu & " a_kalan = a_kalan + " & eyaz.eyazdll4.NULD(dt, 0, "a_kalan") & " "
        sorgu = sorgu & " WHERE(a_id = " & he & ")"
        eyaz.eyazdll4.SQL_KOS(sorgu, False)

        sorgu = ""
        ' Zeroing runs after the addition, so the source values are in the target before they are
        ' cleared here. The source stok row itself stays in the table.
        sorgu = "Update " & eyaz.eyazdll4.KUL.tfrm & "stok"
        sorgu = sorgu & " SET  "
        sorgu = sorgu & " a_giren =  0 , "
        sorgu = sorgu & " a_cikan =  0 , "
        sorgu = sorgu & " a_kalan =  0 "
        sorgu = sorgu & " WHERE(a_id = " & ka & ")"
        eyaz.eyazdll4.SQL_KOS(sorgu, False)

        ' Ends the FARE(Me, 1) state that began before the updates, then reports completion.
        eyaz.eyazdll4.FARE(Me, 0)
        eyaz.eyazdll4.SORU("Bilgi", "Stok hareket aktarım işlemi tamamlandı", "T")

        ' Focus goes back to the source code box, ready for another merge.
        TextBox1.Focus()

    End Sub

    Private Sub STOK_BIRLES_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub STOK_BIRLES_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Places the form at the top-left corner each time it loads.
        Me.Location = New Point(0, 0)
        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub

End Class
