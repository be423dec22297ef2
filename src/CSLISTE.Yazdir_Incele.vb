' Prints and inspects the records listed in grid DGV1. Button4 runs the query text already held in
' V_SQL and opens the result in an FR_Goster report as an MDI child of F_ANA. Button7 copies every
' grid row into tbl_gceksen under the current user's KUL.KOD, then reads the rows back in grid
' order with the on-screen filter values added as columns, and shows them in a second report.
' Button2 opens a CSINCELE dialog for the selected row. For "ÇÇC" rows with status "Ciro", it
' first looks up the matching bordrodetay row.
Imports eyaz
Partial Public Class CSLISTE
    Inherits System.Windows.Forms.Form

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim TABLO As New DataTable
        Dim MSQL As String = ""

        ' An empty V_SQL means no list query has been built yet, so no report is opened.
        If V_SQL.Text = "" Then
            Exit Sub
        End If
        MSQL &= V_SQL.Text
        TABLO = SQL_TABLO(MSQL, "VERI", True, True, True)

        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = "r_csdokum.frx"
        FR.R_VERI = TABLO
        FR.R_SQL = ""
        ' The report opens modeless inside F_ANA, so control returns at once and focus goes back
        ' to ComboBox1.
        FR.MdiParent = F_ANA
        FR.Show()
        ComboBox1.Focus()
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' Only "Kasa" and "Banka" change HL_LISTE1. Any other selection leaves the previous
        ' heading, Tag and Enter target as they were.
        If ComboBox5.Text = "Kasa" Then
            HL_LISTE1.T_BASLIK.Text = Sozlukde_Bul("Kasa Kodu", L_LISAN)
            HL_LISTE1.T_BASLIK.Tag = "KASA_Y"
            HL_LISTE1.T_ENT_GIT = Button5
        End If
        If ComboBox5.Text = "Banka" Then
            HL_LISTE1.T_BASLIK.Text = Sozlukde_Bul("Banka Kodu", L_LISAN)
            HL_LISTE1.T_BASLIK.Tag = "BANKA_Y"
            HL_LISTE1.T_ENT_GIT = Button5
        End If
    End Sub

    Private Sub Ttextbox2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ttextbox2.Load

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim TABLO As New DataTable
        Dim MSQL, BSTUR As String
        MSQL = ""
        BSTUR = ""
        Dim FR1 As New CSINCELE
        ' With no selected cell, CurrentCell is Nothing and reading RowIndex throws. The catch
        ' warns and stops before any dialog opens. BSTUR becomes "ÇG" for "ÇÇC", "SG" for "SÇC",
        ' and stays empty otherwise.
        Try
            If NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tur") = "ÇÇC" Then BSTUR = "ÇG"
            If NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tur") = "SÇC" Then BSTUR = "SG"
        Catch ex As Exception
            Call SORU("Uyarı", "İncelenmek istenilen evrak seçilmemeiş.", "T")
            DGV1.Focus()
            Exit Sub
        End Try

        ' For an endorsed "ÇÇC" row, the dialog gets its type and master id from the bordrodetay
        ' row whose a_tur is BSTUR ("ÇG") and whose a_id matches the grid row. The grid's own
        ' values are not used here.
        If NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tur") = "ÇÇC" Then
            If NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_durum") = "Ciro" Then
                MSQL = ""
                MSQL = "SELECT a_tur, a_masterid, a_portno, a_id"
                MSQL &= " FROM " & KUL.tfrm & "bordrodetay"
                MSQL &= " WHERE (a_tur = '" & BSTUR & "') AND (a_id = '" & NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id") & "')"

                TABLO = SQL_TABLO(MSQL, "T", False, False, False)
                FR1.ISLTUR = NULA(TABLO, 0, "a_tur")
                FR1.M_ID = NULN(TABLO, 0, "a_masterid")
                FR1.M_IDD = NULN(TABLO, 0, "a_id")
                FR1.ShowDialog()

                DGV1.Focus()
                ' Leaving here keeps the general path below from opening a second dialog for the
                ' same row.
                Exit Sub
            End If
        End If

        ' All other rows pass their own type, master id and id straight from the grid.
        FR1.ISLTUR = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")
        FR1.M_ID = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_masterid")
        FR1.M_IDD = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
        FR1.ShowDialog()

        DGV1.Focus()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a SQL string literal, e.g. O'Brien
    ''' becomes O''Brien. Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function TirnakKoru(ByVal Metin As String) As String
        If Metin Is Nothing Then Return ""
        Return Metin.Replace("'", "''")
    End Function

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim TABLO As New DataTable
        Dim MSQL As String
        Dim I As Long
        MSQL = ""
        ' Only this user's earlier rows are removed. Repeated prints therefore don't pile up, and
        ' other users' rows in the shared table stay in place.
        MSQL = "DELETE FROM tbl_gceksen"
        MSQL &= " WHERE(a_user = " & KUL.KOD & ")"
        SQL_KOS(MSQL, False)

        ' a_sira gets the grid row index I. The later ORDER BY a_sira reproduces the on-screen row
        ' order, e.g. rows 0, 1, 2 come back in that order.
        For I = 0 To DGV1.Rows.Count - 1
            MSQL = ""
            MSQL = "INSERT INTO tbl_gceksen"
            MSQL &= " (a_user, a_sira, a_tur, a_bordrono, a_masterid, a_id, a_portno, a_vadetar, a_borclu, a_tutar, a_kod, a_adi, a_durum, a_banka, bnk_kod, bnk_adi, "
            MSQL &= " a_tahtur, a_tahid, a_serino, a_bordrotar, a_tanzimtar, a_kckod, a_kcad, a_crtar)"
            MSQL &= " VALUES ("
            MSQL &= KUL.KOD & ", "
            MSQL &= "" & I & ", "
            MSQL &= "'" & TirnakKoru(NULA(DGV1, I, "a_tur")) & "', "
            MSQL &= "" & NULN(DGV1, I, "a_bordrono") & ", "
            MSQL &= "" & NULN(DGV1, I, "a_masterid") & ", "
            MSQL &= "" & NULN(DGV1, I, "a_id") & ", "
            MSQL &= "'" & TirnakKoru(NULA(DGV1, I, "a_portno")) & "', "
            MSQL &= "'" & TTAR.TR2UK(NULA(DGV1, I, "a_vadetar")) & "', "
            MSQL &= "'" & TirnakKoru(NULA(DGV1, I, "a_borclu")) & "', "
            ' Numeric fields from NULN and NULD are written without quotes. Text and date fields
            ' are quoted.
            MSQL &= "" & NULD(DGV1, I, "a_tutar") & ", "
            MSQL &= "'" & TirnakKoru(NULA(DGV1, I, "a_kod")) & "', "
            MSQL &= "'" & TirnakKoru(NULA(DGV1, I, "a_adi")) & "', "
            MSQL &= "'" & TirnakKoru(NULA(DGV1, I, "a_durum")) & "', "
            MSQL &= "" & NULN(DGV1, I, "a_banka") & ", "
            MSQL &= "'" & TirnakKoru(NULA(DGV1, I, "bnk_kod")) & "', "
            MSQL &= "'" & TirnakKoru(NULA(DGV1, I, "bnk_adi")) & "', "
            MSQL &= "" & NULN(DGV1, I, "a_tahtur") & ", "
            MSQL &= "" & NULN(DGV1, I, "a_tahid") & ", "
            MSQL &= "'" & TirnakKoru(NULA(DGV1, I, "a_serino")) & "', "
            MSQL &= "'" & TTAR.TR2UK(NULA(DGV1, I, "a_bordrotar")) & "', "
            MSQL &= "'" & TTAR.TR2UK(NULA(DGV1, I, "a_tanzimtar")) & "', "
            MSQL &= "'" & TirnakKoru(NULA(DGV1, I, "a_kckod")) & "', "
            MSQL &= "'" & TirnakKoru(NULA(DGV1, I, "a_kcad")) & "',"
            MSQL &= "'" & TTAR.TR2UK(NULA(DGV1, I, "a_crtar")) & "' "
            MSQL &= ")"
            SQL_KOS(MSQL, False)
        Next
        MSQL = ""
        MSQL &= "SELECT a_user, a_sira, a_tur, a_bordrono, a_masterid, a_id, a_portno, a_vadetar, a_borclu, a_tutar, a_kod, a_adi, a_durum, a_banka, "
        MSQL &= " bnk_kod, bnk_adi, a_tahtur, a_tahid, a_serino, a_bordrotar, a_tanzimtar, a_kckod, a_kcad, a_crtar,"
        ' The filter texts and the company name are repeated as constant columns on every row. The
        ' report can then show them without a separate parameter source.
        MSQL &= " '" & TirnakKoru(Ttextbox1.TextBox1.Text) & "' As BTar,"
        MSQL &= " '" & TirnakKoru(Ttextbox2.TextBox1.Text) & "' As STar,"
        MSQL &= " '" & TirnakKoru(ComboBox6.Text) & "' As Tar_Tur,"
        MSQL &= " '" & TirnakKoru(ComboBox3.Text) & "' As Durumu,"
        MSQL &= " '" & TirnakKoru(KUL.FIRAD) & "' As Firma_Adi,"
        MSQL &= " '" & TirnakKoru(ComboBox1.Text) & "' As CS_TIP,"
        MSQL &= " '" & TirnakKoru(ComboBox2.Text) & "' As CS_TUR"
        MSQL &= " FROM tbl_gceksen"
        MSQL &= " WHERE(a_user = " & KUL.KOD & ")"
        MSQL &= " ORDER BY a_sira"
        ' Reading back by a_user gives only the rows this call just inserted.
        TABLO = SQL_TABLO(MSQL, "VERI", True, True, True)

        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = "r_csdokdet.frx"
        FR.R_VERI = TABLO
        FR.R_SQL = ""
        FR.MdiParent = F_ANA
        FR.Show()
        ComboBox1.Focus()

    End Sub

    Private Sub DGV1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.DoubleClick
        ' Double-clicking a row does the same as Button3.
        Call Button3_Click(sender, e)
    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        ' Saves DGV1's column layout under the key "DGV1" for this form, then confirms it to the
        ' user.
        Call Tablo_Kolon_Kaydet("DGV1", DGV1, Me)
        Call SORU("Bilgi", "Tablo Kolon Ayarları Kaydedildi", "T")
        DGV1.Focus()
    End Sub
End Class
