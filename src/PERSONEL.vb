' Manages a personnel form's leave records and per-person stock-group percentages, using tables
' whose names are prefixed with KUL.tfrm. IzinDoldur lists leave rows in XGrid1. The delete button
' also calls it, so its DELETE runs in the same batch as the re-query. Stock groups fill
' ComboBox8, and a change of selection there refills the subgroup list in ComboBox9. The add and
' delete buttons write personel_stokgrup and then reload XGrid2 through Per_Yuzde_Doldur, while
' grid cell edits are written directly.
Imports Eyaz
Imports Eyaz.eyazdll4
Partial Public Class PERSONEL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the selected person's id as text. Val turns an empty label into 0, which the
    ''' percentage buttons treat as no selection.
    ''' </summary>
    Friend WithEvents K_ID As System.Windows.Forms.Label

    ''' <summary>
    ''' Validates the person and both dates, then runs SQ (empty, or a statement from a caller)
    ''' followed by the leave query as one batch. Returns 0 when validation fails, and SQ is then
    ''' never executed. Returns 1 when rows are found and bound to XGrid1, and -1 when none match,
    ''' leaving XGrid1 as it was.
    ''' </summary>
    Private Function IzinDoldur(Optional ByVal SQ As String = "") As Integer
        If String.IsNullOrWhiteSpace(K_ID.Text) Then
            MKUTU("Öncelikle personel seçilmelidir.", "T", "Uyarı")
            Return 0
        End If
        ' Deger_Oku yields the literal "NULL" for an empty date. Otherwise its value goes straight
        ' into the SQL as a quoted literal, which is why the quotes are stripped before the dates
        ' are parsed and compared below.
        If TB_BasTarih.Deger_Oku = "NULL" Then
            MKUTU("Bas.Tarih Boş Olamaz.", "T", "Uyarı")
            Return 0
        End If
        If TB_BitTarih.Deger_Oku = "NULL" Then
            MKUTU("Bit.Tarih Boş Olamaz.", "T", "Uyarı")
            Return 0
        End If


        If Convert.ToDateTime(TTAR.UK2TR(TB_BasTarih.Deger_Oku.Replace("'", ""))) > Convert.ToDateTime(TTAR.UK2TR(TB_BitTarih.Deger_Oku.Replace("'", ""))) Then

            MKUTU("Bit.Tarih Bas.Tarihten küçük olamaz", "T", "Uyarı")
            Return 0
        End If

        Dim Dt As New DataTable
        ' The spaces separate a caller's statement from the SELECT. For example, "DELETE ... WHERE
        ' a_id=5" followed by "      SELECT ..." runs as a two-statement batch.
        SQ &= "      "
        SQ &= "SELECT P.a_id,IZIN.a_id PIID, IZIN.a_perid, IZIN.a_bastar, IZIN.a_bittar,IZIN.a_ack, P.a_adi "
        SQ &= " FROM " & eyaz.eyazdll4.KUL.tfrm & "personelizinleri IZIN INNER JOIN "
        SQ &= eyaz.eyazdll4.KUL.tfrm & "personel P ON IZIN.a_perid = P.a_id  "
        ' A leave matches when its start date or its end date lies within the chosen range, and
        ' each branch is restricted to the selected person.
        SQ &= "WHERE ( IZIN.a_bastar  between " & (TB_BasTarih.Deger_Oku) & " and " & (TB_BitTarih.Deger_Oku) _
        & " AND a_perid=" & Val(K_ID.Text) & ") or "
        SQ &= " ( IZIN.a_bittar between  " & (TB_BasTarih.Deger_Oku) & " and " & (TB_BitTarih.Deger_Oku) _
        & " AND a_perid=" & Val(K_ID.Text) & " )"

        Dt = SQL_TABLO(SQ, "T", False, False, False)

        If Dt.Rows.Count > 0 Then
            XGrid1.DataSource = Dt
            Return 1
        Else
            Return -1
        End If
    End Function

    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click

        Dim SQ As String = ""
        ' Answering no stops before any SQL is built.
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") = eyaz.eyazdll4.XL_Hayir Then Exit Sub
        SQ = ""
        SQ = "DELETE FROM " & KUL.tfrm & "personelizinleri"
        ' Deletes the focused row's leave (PIID; a_id is the person's), not every selected row.
        SQ &= " WHERE a_id=" & XGrid1.X_NULN(XGrid1.GridView1.FocusedRowHandle, "PIID")
        ' The DELETE executes only if IzinDoldur's validation passes, and the leave grid is
        ' refilled by the SELECT in the same batch.
        IzinDoldur(SQ)


    End Sub

    Private Sub TextBox34_TextChanged(sender As Object, e As EventArgs) Handles TextBox34.TextChanged

    End Sub
    ''' <summary>
    ''' Binding ComboBox8 sets its selection, which through ComboBox8_SelectedIndexChanged refills
    ''' the subgroup list.
    ''' </summary>
    Sub Stok_Grup_Doldur()
        Dim SQ As String = ""
        Dim Dt As New DataTable

        SQ = ""
        SQ = "SELECT a_id, a_adi"
        SQ &= " FROM " & KUL.tfrm & "stoktur"
        SQ &= " ORDER BY a_adi"
        Dt = SQL_TABLO_2005(B_SQL, SQ, "T", True, True, True, False)
        ComboBox8.DisplayMember = "a_adi"
        ComboBox8.ValueMember = "a_id"
        ComboBox8.DataSource = Dt
    End Sub
    Sub Stok_Alt_Grup_Doldur()
        Dim SQ As String = ""
        Dim Dt As New DataTable
        SQ = "SELECT a_id, a_adi"
        SQ &= " FROM " & KUL.tfrm & "stoktur1"
        ' Lists only subgroups whose a_gid equals the selected group id.
        SQ &= " WHERE(a_gid = " & Val(ComboBox8.SelectedValue) & ")"
        SQ &= " ORDER BY a_adi"
        Dt = SQL_TABLO_2005(B_SQL, SQ, "T", True, True, True, False)
        ComboBox9.DisplayMember = "a_adi"
        ComboBox9.ValueMember = "a_id"
        ComboBox9.DataSource = Dt

    End Sub
    Sub Per_Yuzde_Doldur(ByVal Per_Id As Long)
        Dim SQ As String = ""
        Dim Dt As New DataTable
        SQ = ""
        SQ = "SELECT YUZ.a_id, YUZ.a_personel_id, YUZ.a_grup_id, TUR.a_adi, YUZ.a_grup1_id, TUR1.a_adi AS a_adi1, YUZ.a_yuzde"
        SQ &= " FROM "
        ' The left joins keep percentage rows even when the group or subgroup record is missing. A
        ' subgroup name appears only when both its group id and its own id match.
        SQ &= " " & KUL.tfrm & "personel_stokgrup AS YUZ LEFT OUTER JOIN"
        SQ &= " " & KUL.tfrm & "stoktur1 AS TUR1 ON YUZ.a_grup_id = TUR1.a_gid AND YUZ.a_grup1_id = TUR1.a_id LEFT OUTER JOIN"
        SQ &= " " & KUL.tfrm & "stoktur AS TUR ON YUZ.a_grup_id = TUR.a_id"
        SQ &= " WHERE(YUZ.a_personel_id = " & Per_Id & ")"
        Dt = SQL_TABLO_2005(B_SQL, SQ, "T", True, True, True, False)
        XGrid2.DataSource = Dt

    End Sub

    Private Sub SimpleButton8_Click(sender As Object, e As EventArgs) Handles SimpleButton8.Click
        Dim SQ As String = ""
        Dim Dt As New DataTable
        If Val(K_ID.Text) = 0 Then
            Exit Sub
        End If

        SQ = ""
        SQ = "SELECT a_id, a_personel_id, a_grup_id, a_grup1_id, a_yuzde"
        SQ &= " FROM " & KUL.tfrm & "personel_stokgrup"
        ' Looks for an existing row with this person, group and subgroup, so the same combination
        ' is updated rather than inserted a second time.
        SQ &= " WHERE (a_personel_id = " & Val(K_ID.Text) & ") AND (a_grup_id = " & Val(ComboBox8.SelectedValue) & ") AND (a_grup1_id = " & Val(ComboBox9.SelectedValue) & ")"

        Dt = SQL_TABLO_2005(B_SQL, SQ, "T", True, True, True, False)

        If Dt.Rows.Count = 0 Then
            SQ = "INSERT INTO " & KUL.tfrm & "personel_stokgrup (a_personel_id, a_grup_id, a_grup1_id, a_yuzde)"
            SQ &= " VALUES "
            SQ &= " ( "
            SQ &= " " & Val(K_ID.Text) & " "
            SQ &= " , " & Val(ComboBox8.SelectedValue) & " "
            SQ &= " , " & Val(ComboBox9.SelectedValue) & " "
            SQ &= " , " & TNsayi1.D_Deger & " "
            SQ &= " ) "

            SQL_KOS_2005(B_SQL, SQ, False)
            MKUTU("Kayıt Eklendi", "T", "Bilgi")
        Else
            SQ = ""
            SQ = "UPDATE " & KUL.tfrm & "personel_stokgrup"
            SQ &= " SET "
            SQ &= " a_yuzde = " & TNsayi1.D_Deger & " "
            ' Changes only the percentage, on the first matching row's a_id.
            SQ &= " WHERE a_id = " & NULN(Dt, 0, "a_id") & ""
            SQL_KOS_2005(B_SQL, SQ, False)
            MKUTU("Kayıt Güncellendi", "T", "Bilgi")
        End If

        Per_Yuzde_Doldur(Val(K_ID.Text))
    End Sub

    Private Sub SimpleButton9_Click(sender As Object, e As EventArgs) Handles SimpleButton9.Click
        Dim i As Integer = 0
        Dim SQ As String = ""
        If Val(K_ID.Text) = 0 Then
            Exit Sub
        End If
        If MKUTU("Seçilen Satırların Silinmesini Onaylıyor musunuz ? ", "HE", "Uyarı") = eyaz.eyazdll4.XL_Hayir Then Exit Sub

        ' Issues one DELETE per selected row, then reloads the grid once after the loop.
        For i = 0 To XGrid2.RowCount - 1 Step 1
            If XGrid2.Rows(i).Selected = True Then
                SQ = ""
                SQ = "DELETE "
                SQ &= " FROM " & KUL.tfrm & "personel_stokgrup "
                SQ &= " WHERE a_id = " & XGrid2.X_NULN(i, "a_id") & ""

                SQL_KOS_2005(B_SQL, SQ, False)
            End If
        Next

        Per_Yuzde_Doldur(Val(K_ID.Text))

    End Sub

    Private Sub XGrid2_Load(sender As Object, e As EventArgs) Handles XGrid2.Load

    End Sub

    Private Sub XGrid2_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid2.XGrid_CellValueChanged
        Dim SQ As String = ""
        ' Edits to other columns are not written back. The percentage is saved immediately by row
        ' id, without reloading the grid.
        If e.Column.FieldName = "a_yuzde" Then
            SQ = ""
            SQ = "UPDATE " & KUL.tfrm & "personel_stokgrup"
            SQ &= " SET "
            SQ &= " a_yuzde = " & XGrid2.X_NULD(e.RowHandle, "a_yuzde") & " "
            SQ &= " WHERE a_id = " & XGrid2.X_NULN(e.RowHandle, "a_id") & ""
            SQL_KOS_2005(B_SQL, SQ, False)
        End If

    End Sub

    Private Sub SimpleButton10_Click(sender As Object, e As EventArgs) Handles SimpleButton10.Click
        Dim Fr As New R_PersonelPrim
        ' Opens the report as a child window of the main MDI form F_ANA.
        Fr.MdiParent = F_ANA
        Fr.Show()
    End Sub

    Private Sub ComboBox8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox8.SelectedIndexChanged
        Stok_Alt_Grup_Doldur()
    End Sub

    ''' <summary>
    ''' filtre_s decides whether the key is allowed for this box, and setting Handled discards a
    ''' rejected keystroke. The three handlers below follow the same pattern for their own boxes.
    ''' </summary>
    Private Sub txtEkUcret_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEkUcret.KeyPress
        If filtre_s(txtEkUcret, e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtFazlaMesaiUcret_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFazlaMesaiUcret.KeyPress
        If filtre_s(txtFazlaMesaiUcret, e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtGunlukMesaiSaat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtGunlukMesaiSaat.KeyPress
        If filtre_s(txtGunlukMesaiSaat, e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filtering as above, applied to the hourly wage box.
    ''' </summary>
    Private Sub txtSaatUcret_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSaatUcret.KeyPress
        If filtre_s(txtSaatUcret, e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub
End Class
