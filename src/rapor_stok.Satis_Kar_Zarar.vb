' Handles the filter controls and menu items of a stock report form and computes a sales
' profit-and-loss report. Most handlers either enable controls, read a group code back from a
' modal picker dialog, or open another report form as an MDI child of genel.F_ANA.
' Satis_Kar_Zarar_Hesapla first checks the cost method and date range. It then builds a SQL query
' of net sales per item per day and calls the "Maliyet" stored procedure for each row over one
' shared open connection. The filled table goes to a report viewer.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Native
Imports System.Data.SqlClient
Imports eyaz
Partial Public Class rapor_stok
    Inherits System.Windows.Forms.Form

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The group selector is usable only while CheckBox1 is ticked.
        If CheckBox1.Checked Then SGruplar1.Enabled = True Else SGruplar1.Enabled = False
    End Sub

    Private Sub TextBox4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.LostFocus
        ' Val keeps only the leading numeric part, so "12abc" becomes "12" and text with no
        ' leading digits becomes "0".
        TextBox4.Text = Val(TextBox4.Text)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TbTarih1.Enabled = True : TbTarih2.Enabled = True
        CBM_Depo.Enabled = True
        CheckBox1.Enabled = True
        SGruplar1.Enabled = True
        TextBox2.Enabled = True
        TextBox3.Enabled = True
        Button5.Enabled = True
        Button4.Enabled = True
        CheckBox2.Enabled = True
        TextBox1.Enabled = True
        ComboBox3.Enabled = True
        TextBox4.Enabled = True
        TextBox7.Enabled = True
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        ' Birlikte is set before Calistir so that the refresh uses the new checkbox state.
        SGruplar1.Birlikte = CheckBox5.Checked
        SGruplar1.Calistir()
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim F As New STOK_GRUP5
        F.KOD = ""
        F.ShowDialog()
        ' The chosen code is read from KOD after the modal dialog closes. The form is disposed
        ' only after that read.
        TextBox8.Text = F.KOD
        F.Dispose()
        TextBox8.Focus()
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim F As New STOK_GRUP6
        F.HangiForm = "StokGrup6"
        F.KOD = ""
        F.ShowDialog()
        TextBox9.Text = F.KOD
        F.Dispose()
        TextBox9.Focus()
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Opens the context menu at the top-left corner of the button.
        CMS1.Show(Button7, 0, 0)
    End Sub

    Private Sub DepoTransferHareketleriToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DepoTransferHareketleriToolStripMenuItem.Click
        Dim F As New Rapor_Depotrans
        F.MdiParent = genel.F_ANA : F.Show()
    End Sub

    Private Sub StokYeterlilikSeviyesiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StokYeterlilikSeviyesiToolStripMenuItem.Click
        Dim F As New Rapor_Depotrans2
        F.MdiParent = genel.F_ANA : F.Show()
    End Sub

    ''' <summary>
    ''' Fills the cost, profit and profit-percentage columns of a per-item, per-day sales table,
    ''' then shows it with the r_karzarar.frx report.
    ''' </summary>
    Private Sub Satis_Kar_Zarar_Hesapla()

        ' MALTUR stays 0 if ComboBox7 matches none of the three translated method names, and it is
        ' passed as @MTur.
        Dim MALTUR As Integer, SORGU As String
        MALTUR = 0
        Dim Tablo1 As DataTable, Tablo2 As DataTable
        Tablo1 = New DataTable
        Tablo2 = New DataTable

        Dim sqlConnection1 As New SqlClient.SqlConnection(eyaz.B_SQL)
        Dim cmd As New SqlClient.SqlCommand
        Dim kayit As Integer

        Dim m As String, i As Integer, j As Integer
        i = 0
        j = 0
        If ComboBox7.Text = "" Then MKUTU("Maliyet Tipi Seçilmemiştir.", "T", "Uyarı") : ComboBox7.Focus() : Exit Sub
        ' An empty masked date shows as underscores or as spaces depending on the mask prompt, and
        ' either form counts as missing.
        If TbTarih1.TextBox1.Text = "__.__.____" Or TbTarih1.TextBox1.Text = "  .  .    " Then
            MKUTU("Tarih Hatalıdır.", "T", "Uyarı") : TbTarih1.Focus() : Exit Sub
        Else
            If TbTarih2.TextBox1.Text = "__.__.____" Or TbTarih2.TextBox1.Text = "  .  .    " Then
                MKUTU("Tarih Hatalıdır.", "T", "Uyarı") : TbTarih2.Focus() : Exit Sub
            End If
        End If

        ' Paired with FARE(Me, 0) in the Finally block below.
        FARE(Me, 1)
        m = KUL.tfrm.Substring(4, 3)

        ' Each Case value is translated through Sozlukde_Bul, so matching follows the current
        ' language L_LISAN.
        Select Case ComboBox7.Text

            Case Sozlukde_Bul("İlk Giren İlk Çıkar", L_LISAN) : MALTUR = 1
            Case Sozlukde_Bul("Ağırlıklı Ortalama", L_LISAN) : MALTUR = 3
            Case Sozlukde_Bul("Yürüyen Ağırlıklı Ortalama", L_LISAN) : MALTUR = 4
        End Select

        SORGU = ""
        ' a_tutar is the amount without VAT (a_tutar minus a_kdvtut). The three 0.00 columns
        ' reserve slots that the loop fills per row.
        SORGU = "SELECT  StkHDet.a_tarih, SUM(StkHDet.a_tutar - StkHDet.a_kdvtut) AS a_tutar, SUM(StkHDet.a_mik) AS a_miktar, stok.a_id, stok.a_kod, stok.a_adi,"
        SORGU = SORGU & " 0.00 as a_maliyet, 0.00 as a_kar, 0.00 as a_okar"
        ' Table names carry the KUL.tper or KUL.tfrm prefix. Only movement types whose maxid
        ' a_deger is -1 are included.
        SORGU = SORGU & " FROM " & KUL.tper & "stkhdet AS StkHDet INNER JOIN"
        SORGU = SORGU & " " & KUL.tper & "maxid AS MaxID ON StkHDet.a_tur = MaxID.a_id INNER JOIN"
        SORGU = SORGU & " " & KUL.tfrm & "stok AS stok ON StkHDet.a_stok_id = stok.a_id"
        SORGU = SORGU & " WHERE    (MaxID.a_deger = - 1)"
        ' Both dates are converted by TTAR.TR2UK and embedded as string literals.
        SORGU = SORGU & " AND ( StkHDet.a_tarih BETWEEN '" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "' AND '" & TTAR.TR2UK(TbTarih2.TextBox1.Text) & "' )"

        ' With both codes the filter is a BETWEEN range. With only the first code it is an exact
        ' match. A second code alone is ignored.
        If Not TextBox2.Text = "" Then
            If Not TextBox3.Text = "" Then
                ' Single quotes are doubled so user text cannot end the N'...' literal.
                SORGU = SORGU & " AND (stok.a_kod BETWEEN N'" & TextBox2.Text.Replace("'", "''") & "' AND N'" & TextBox3.Text.Replace("'", "''") & "' )"
            Else
                SORGU = SORGU & " AND (stok.a_kod = N'" & TextBox2.Text.Replace("'", "''") & "' )"
            End If
        End If


        ' Each group filter is added only when the selection is neither the "all" entry nor blank.
        If SGruplar1.G1.Text = XL_Tumu Or SGruplar1.G1.Text = "" Then
        Else
            SORGU = SORGU & " AND (stok.a_grup1 =N'" & Trim(SGruplar1.G1.Text).Replace("'", "''") & "')"
        End If

        If SGruplar1.G2.Text = XL_Tumu Or SGruplar1.G2.Text = "" Then
        Else
            SORGU = SORGU & " AND (stok.a_grup2 =N'" & Trim(SGruplar1.G2.Text).Replace("'", "''") & "')"
        End If

        If SGruplar1.G3.Text = XL_Tumu Or SGruplar1.G3.Text = "" Then
        Else
            SORGU = SORGU & " AND (stok.a_grup3 =N'" & Trim(SGruplar1.G3.Text).Replace("'", "''") & "')"
        End If

        If SGruplar1.G4.Text = XL_Tumu Or SGruplar1.G4.Text = "" Then
        Else
            SORGU = SORGU & " AND (stok.a_grup4 =N'" & Trim(SGruplar1.G4.Text).Replace("'", "''") & "')"
        End If

        If Not TextBox8.Text = "" Then
            SORGU = SORGU & " AND (stok.a_grup5 =N'" & TextBox8.Text.Replace("'", "''") & "')"
        End If
        If Not TextBox9.Text = "" Then
            SORGU = SORGU & " AND (stok.a_grup6 =N'" & TextBox9.Text.Replace("'", "''") & "')"
        End If

        If ComboBox6.Text <> XL_Tumu Then
            SORGU = SORGU & " AND stok.a_tur = N'" & ComboBox6.Text.Replace("'", "''") & "'"
        End If
        If Not cmbStkBrm.Text = XL_Tumu Then SORGU = SORGU & " AND stok.a_birim = N'" & cmbStkBrm.Text.Replace("'", "''") & "'"

        ' Grouping by date as well as item gives one row per item per day, so the cost is looked
        ' up for each sale date.
        SORGU = SORGU & " GROUP BY StkHDet.a_tarih, stok.a_id, stok.a_kod, stok.a_adi"

        Tablo1 = SQL_TABLO(SORGU, "T", False, False, False)
        Try
        ' One connection serves every procedure call. There is no Catch, so if a call throws,
        ' Finally still closes the connection and the exception propagates without the report
        ' being shown.
        sqlConnection1.Open()
        For i = 0 To Tablo1.Rows.Count - 1
            Dim maliyt, KAR, OKAR As Double
            maliyt = 0.0 : KAR = 0.0 : OKAR = 0.0
            ' A new command per row keeps parameters from piling up across iterations.
            cmd = New SqlClient.SqlCommand
            cmd.CommandType = CommandType.StoredProcedure

            cmd.Connection = sqlConnection1
            cmd.CommandText = "Maliyet"

            cmd.Parameters.AddWithValue("@StokID", NULN(Tablo1, i, "a_id"))
            cmd.Parameters.AddWithValue("@Tarih", TTAR.TR2UK(NULA(Tablo1, i, "a_tarih")))
            cmd.Parameters.AddWithValue("@MTur", MALTUR)
            ' @Guncelle is passed as 0 on every call.
            cmd.Parameters.AddWithValue("@Guncelle", 0)
            ' The unit cost comes back through this Float output parameter after ExecuteNonQuery.
            cmd.Parameters.Add("@MaliyetTutar", SqlDbType.Float)
            cmd.Parameters("@MaliyetTutar").Direction = ParameterDirection.Output

            cmd.ExecuteNonQuery()
            maliyt = Val(cmd.Parameters("@MaliyetTutar").Value)

            ' When the cost is zero, the whole net amount counts as profit and the percentage is
            ' fixed, which also skips the division below. For example, a net amount of 80 gives
            ' a_kar 80 and a_okar 100.
            If Not maliyt = 0 Then
                ' For example, unit cost 10, quantity 5 and net amount 80 give a_maliyet 50, a_kar
                ' 30 and a_okar 100*30/50 = 60.
                Tablo1.Rows(i)("a_maliyet") = maliyt * NULD(Tablo1, i, "a_miktar")
                KAR = NULD(Tablo1, i, "a_tutar") - maliyt * NULD(Tablo1, i, "a_miktar")
                OKAR = (100 * KAR / (maliyt * NULD(Tablo1, i, "a_miktar")))
                Tablo1.Rows(i)("a_kar") = KAR
                Tablo1.Rows(i)("a_okar") = OKAR
            Else
                Tablo1.Rows(i)("a_kar") = NULD(Tablo1, i, "a_tutar")
                Tablo1.Rows(i)("a_okar") = 100
            End If
        Next i
        Finally
        sqlConnection1.Close()
        FARE(Me, 0)
        End Try

        ' The viewer receives the in-memory table as a DATA source, so R_SQL is left empty.
        Dim sform As New FR_Goster

        sform.R_TUR = "DATA"
        sform.R_DOSYA = "r_karzarar.frx"
        sform.R_VERI = Tablo1
        sform.R_SQL = ""
        sform.MdiParent = genel.F_ANA : sform.Show()

    End Sub

    Private Sub Islem_Goren_Stok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Islem_Goren_Stok.Click
        Dim F As New rapor_stok_har
        F.MdiParent = genel.F_ANA : F.Show()
    End Sub

    Private Sub DepoİstekYönetimRaporlarıToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DepoİstekYönetimRaporlarıToolStripMenuItem.Click
        Dim F As New rapor_depoistek
        F.MdiParent = genel.F_ANA : F.Show()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Ticking or unticking resets ComboBox4 to the translated stock card list entry, and the
        ' date boxes follow the checkbox state.
        ComboBox4.Text = Sozlukde_Bul("Stok Kart Listesi", L_LISAN)
        TbTarih1.Enabled = CheckBox2.Checked
        TbTarih2.Enabled = CheckBox2.Checked
    End Sub
End Class
