' Runs the document-level buttons of the sales invoice form: starting a new document, leaving or
' clearing the current one, editing, and filling the transaction and document numbers. Starting a
' new document hides GroupBox2, shows the entry panel GroupBox1, empties the line table and
' enables the entry controls. Leaving reverses that: it deletes this user's tbl_fatklm rows for
' the document, reloads the list and restores the previous selection. KKON equal to X_YENI_KAYIT
' marks an unsaved new document, and the exit checks also branch on whether Button7 is enabled.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports System.Drawing
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports System.Drawing.Printing
Imports System.Web
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    Public Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click


        ' With no document types loaded there is no SelectedValue to put in FTUR.Tag, so the
        ' handler warns and stops.
        If ComboBox2.Items.Count <= 0 Then
            eyazdll4.SORU("Uyarı", "Belge türleri bulunamıyor", "T")
            Exit Sub
        End If


        KKON.Text = eyazdll4.X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        FTUR.Text = ComboBox2.Text
        FTUR.Tag = Trim(ComboBox2.SelectedValue.ToString)
        yeni_belge("Button3")
        ' The type text and tag are set again after yeni_belge runs, so they end up matching the
        ' combo selection.
        FTUR.Text = ComboBox2.Text
        FTUR.Tag = Trim(ComboBox2.SelectedValue.ToString)


        tablo.Rows.Clear()

        eb_sira = 1

        XGrid1.GridView1.AddNewRow()

        BFis_Kaydet.Text = eyazdll4.XL_ONAYLA
        Button7.Enabled = True
        TextBox7.ReadOnly = False
        TextBox20.Enabled = True
        TextBox19.Enabled = True
        TextBox8.Enabled = True
        Button14.Enabled = True
        TextBox12.Enabled = True
        Button12.Enabled = True
        Button10.Enabled = True
        BFis_Kaydet.Enabled = True
        TAB_IZIN = True
        ' TAB_IZIN is True only while the tab is switched from code and is reset right after.
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        TAB_IZIN = False
        CB_IS_SUBE.Enabled = True
        CB_IS_SUBE.SelectedValue = eyazdll4.KUL.ID_SUBE
        stok_fisi(-1, -1)
        TextBox7.Focus()

        Dim SPARAM As New eyazdll4.Kul_Param
        ' If the user has a saved SATFAT_Yazdir parameter, its a_4sdeger value is put in
        ' ComboBox13; any error while reading it is ignored and the combo keeps its text.
        If SPARAM.Bul(Val(eyazdll4.KUL.KOD), "SATFAT_Yazdir") Then
            Try
                ComboBox13.Text = SPARAM.Veri.a_4sdeger
            Catch ex As Exception

            End Try

        End If

        KULLANICI_DE_YETKI()
        TextBox7.Focus()
        ' Each Button10 click fetches a transaction number when TextBox7 is blank, otherwise moves
        ' focus to TextBox8; for a new record it also fills TextBox8 with a document number.
        Button10.PerformClick()
        Button10.PerformClick()
        TextBox8.Focus()

    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim Str As String = ""
        Dim Table As New DataTable
        ' Each prompt below returns focus to TextBox9 and aborts on a "no" answer; a nonzero
        ' parameter 088 skips this first one.
        If KKON.Text <> eyazdll4.X_YENI_KAYIT And Button7.Enabled = True Then
            If Val(eyazdll4.Parametre(-1, "088")) = 0 Then
                If eyazdll4.SORU("Dikkat", "Belgeyi onaylamadınız. Çıkmak istiyormusunuz?", "HE") = eyazdll4.XL_Hayir Then
                    TextBox9.Focus()
                    Exit Sub
                End If
            End If
        End If
        ' A new record that already has a nonzero K_ID is treated as unsaved work.
        If KKON.Text = eyazdll4.X_YENI_KAYIT And Val(K_ID.Text) <> 0 Then
            If eyazdll4.SORU("Dikkat", "Yeni belgeyi kaydetmeden çıkmak istiyormusunuz?", "HE") = eyazdll4.XL_Hayir Then
                TextBox9.Focus()
                Exit Sub
            End If
        End If

        ' For an existing document with Button7 disabled, a_yazsay of 0 in the stkhmas table
        ' (prefixed by KUL.tper) is taken as never printed, and the warning appears only when
        ' parameter 004 equals XL_Evet.
        If KKON.Text <> eyazdll4.X_YENI_KAYIT And Button7.Enabled = False Then
            Str = ""

            Str = "SELECT a_tur, a_id, a_yazsay"
            Str += " FROM " & eyazdll4.KUL.tper & "stkhmas"
            Str += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            Table = eyazdll4.SQL_TABLO(Str, "T", False, False, False)

            If eyazdll4.NULN(Table, 0, "a_yazsay") = 0 Then
                If eyazdll4.Parametre(-1, "004") = eyazdll4.XL_Evet Then
                    If eyazdll4.SORU("Uyarı", "Faturayı yazdırmadınız.  Çıkmak İstiyormusunuz ? ", "HE") = eyazdll4.XL_Hayir Then
                        TextBox9.Focus()
                        Exit Sub
                    End If
                End If
            End If
        End If


        ' Belge_Ac runs with the current type and id before the form state is cleared.
        eyazdll4.Belge_Ac("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)

        tablo.Rows.Clear()

        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        TAB_IZIN = False
        GroupBox1.Visible = False
        GroupBox2.Visible = True

        Str = ""

        ' Only the current user's rows for this document type and id are deleted from tbl_fatklm.
        Str = "DELETE FROM tbl_fatklm"
        Str += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_user = " & eyazdll4.KUL.KOD & ")"
        eyazdll4.SQL_KOS(Str, False)
        Dim yyr As Integer = 0
        ' The selected list row is saved before Button2_Click reloads the list and is selected
        ' again afterwards; it falls back to 0 if it cannot be read, and errors while restoring it
        ' are ignored.
        Try
            yyr = DGV1.X_Secili_Satir
        Catch ex As Exception
            yyr = 0
        End Try
        Button2_Click(sender, e)
        Try
            DGV1.GridView1.ClearSelection()
            DGV1.X_Secili_Satir = yyr
            DGV1.Focus()
            DGV1.GridView1.SelectRow(yyr)
        Catch ex As Exception

        End Try
        toplam_bul()

        DGV1.Focus()


    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        belge_duzelt()
        BFis_Kaydet.Enabled = True
    End Sub

    Private Sub Button6_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        genel.U_YONET.CIKART("Satış Faturası")
        ' Button6.Tag is set to "1" before the form is disposed.
        Button6.Tag = "1"
        Me.Dispose()

    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        eyazdll4.KeyPress_DATE(TextBox5, e)
    End Sub

    Private Sub TextBox5_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        eyazdll4.KeyDown_DATE(TextBox5, e)
    End Sub
    ''' <summary>
    ''' Reads the next number for type FTUR.Tag from TSAY.MAX_FIS_SCFAT. For a new record, K_ID gets
    ''' the unpadded value. TextBox7 is then left-padded to 10 characters, so "123" becomes
    ''' "0000000123". Longer values are left unchanged.
    ''' </summary>
    Private Sub IslemNoGetir(ByVal Drm As Long)

        Dim FSTR As Long = Val(FTUR.Tag)
        TextBox7.Text = TSAY.MAX_FIS_SCFAT(FSTR, Drm)

        If KKON.Text = eyazdll4.X_YENI_KAYIT Then
            K_ID.Text = TextBox7.Text
            K_ID.Tag = K_ID.Text
        End If

        If TextBox7.Text.Length < 10 Then
            TextBox7.Text = New String("0", 10 - TextBox7.Text.Length) + TextBox7.Text
        End If

    End Sub
    Public Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim TABLE As New DataTable
        Dim Srch As String = ""

        Dim FSTR As Long = Val(FTUR.Tag)

        If Trim(TextBox7.Text) = "" Then
            IslemNoGetir(0)
        Else
            TextBox8.Focus()
        End If

        If KKON.Text = eyazdll4.X_YENI_KAYIT Then
            TextBox8.Text = eyazdll4.X_Belge_No(FSTR)
            TextBox7.ReadOnly = False
        End If
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim Str As String
        Dim Table As New DataTable
        ' Runs the same unprinted-invoice check as Button8, then re-enables saving and calls
        ' yeni_belge instead of leaving the document.
        If KKON.Text <> eyazdll4.X_YENI_KAYIT And Button7.Enabled = False Then
            Str = ""

            Str = "SELECT a_tur, a_id, a_yazsay"
            Str += " FROM " & eyazdll4.KUL.tper & "stkhmas"
            Str += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            Table = eyazdll4.SQL_TABLO(Str, "T", False, False, False)

            If eyazdll4.NULN(Table, 0, "a_yazsay") = 0 Then
                If eyazdll4.Parametre(-1, "004") = eyazdll4.XL_Evet Then
                    If eyazdll4.SORU("Uyarı", "Faturayı yazdırmadınız.  Ekranı Temizlemek İstiyormusunuz ? ", "HE") = eyazdll4.XL_Hayir Then
                        TextBox9.Focus()
                        Exit Sub
                    End If
                End If
            End If
        End If

        BFis_Kaydet.Enabled = True

        yeni_belge("Button11")

    End Sub
End Class
