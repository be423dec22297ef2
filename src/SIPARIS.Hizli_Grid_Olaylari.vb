' Handles quick-action panels and grid events for the order form. Each panel routine moves one
' group box to (0,0), sizes it to Panel6, brings it to front and calls a loader. HIZ_Secsil
' removes selected lines together with their sipbag link rows and then recalculates the totals.
' The BIRIMLER and XGrid1 handlers write grid cells while the shared SW flag is True, which makes
' XGrid1_XGrid_CellValueChanged ignore those writes. A disabled Button7 marks a locked document,
' and the editing paths refuse changes when it is disabled.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Resources
Imports DevExpress.XtraEditors

Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    Public Sub SIP_Sat_Detay()

        ' Origin (0,0) plus Panel6's size makes GroupBox7 cover a Panel6-sized area, and
        ' BringToFront puts it above its siblings before Sip_Det_Sat runs.
        GroupBox7.Location = New Point(0, 0)
        GroupBox7.Size = New Size(Panel6.Width, Panel6.Height)
        GroupBox7.Visible = True
        GroupBox7.BringToFront()
        Sip_Det_Sat()

    End Sub
    Public Sub HIZ_Alis_faturalari()

        ' Same docking pattern as SIP_Sat_Detay, but for GroupBox4; DG4 takes focus before
        ' FATURA_BUL is called.
        GroupBox4.Location = New Point(0, 0)
        GroupBox4.Size = New Size(Panel6.Width, Panel6.Height)
        GroupBox4.Visible = True
        GroupBox4.BringToFront()
        DG4.Focus()
        FATURA_BUL()

    End Sub
    Public Sub HIZ_Ver_Sip()

        GroupBox3.Location = New Point(0, 0)
        GroupBox3.Size = New Size(Panel6.Width, Panel6.Height)
        GroupBox3.Visible = True
        GroupBox3.BringToFront()
        ' HIZ_Ver_Sip and HIZ_Al_Sip share GroupBox3 and DG3 and differ only in this caption,
        ' which is set before SIP_BUL runs.
        DG3.GridView1.ViewCaption = "34 Verilen Siparişler"
        DG3.Focus()
        SIP_BUL()

    End Sub
    Public Sub HIZ_Al_Sip()

        GroupBox3.Location = New Point(0, 0)
        GroupBox3.Size = New Size(Panel6.Width, Panel6.Height)
        GroupBox3.Visible = True
        GroupBox3.BringToFront()
        DG3.GridView1.ViewCaption = "33 Alınan Siparişler"
        DG3.Focus()
        SIP_BUL()

    End Sub
    Public Sub HIZ_Secsil()

        ' A disabled Button7 is treated as a locked document, so nothing is removed.
        If Button7.Enabled = False Then
            eyaz.eyazdll4.SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            TextBox9.Focus()
            Exit Sub
        End If

        ' Answering No returns focus to TextBox7 and leaves every row in place.
        If eyaz.eyazdll4.SORU("Dikkat", "Seçilen satırlar Siparişden çıkartılacaktır", "HE") = eyaz.eyazdll4.XL_Hayir Then TextBox7.Focus() : Exit Sub

        Dim rid As Integer = 0
        Dim sql As String = ""
        Dim S_tablo As New DataTable
        Dim bul As Boolean = False
        Dim SW As Integer = 0
        ' Rows are walked by index, and each selected row is either removed from the database or
        ' unselected, so only processed rows stay selected.
        For SW = 0 To XGrid1.RowCount - 1
            If XGrid1.Rows(SW).Selected = True Then
                ' Only lines with a zero "skar" value are removed; a row with any non-zero skar is
                ' unselected so DeleteSelectedRows below spares it.
                If XGrid1.X_NULN(SW, "skar") = 0 Then

                    ' When tekdur is 1, the link is also cleared through Teklif_Baglanti_Sil,
                    ' using the document type, document id, row sira and the smik quantity.
                    If Val(XGrid1.X_NULA(SW, "tekdur")) = 1 Then genel.Teklif_Baglanti_Sil(Val(FTUR.Tag), K_ID.Text, XGrid1.X_NULN(SW, "sira"), eyaz.eyazdll4.NULD(XGrid1, SW, "smik"))

                    ' Deletes the sipbag rows for this document type (FTUR.Tag), document id and
                    ' line sira; all three are inserted as numbers through Val and X_NULN.
                    sql = "DELETE "
                    sql = sql & " FROM " & eyaz.eyazdll4.KUL.tper & "sipbag"
                    sql = sql & " WHERE "
                    sql = sql & " a_siptur  = " & Val(FTUR.Tag) & " and "
                    sql = sql & " a_sipid   = " & Val(K_ID.Text) & " and "
                    sql = sql & " a_sipsira = " & XGrid1.X_NULN(SW, "sira") & " "
                    eyaz.eyazdll4.SQL_KOS(sql, False)
                    T_kalem_sil(SW, XGrid1.X_NULN(SW, "sira"))
                Else
                    XGrid1.GridView1.UnselectRow(SW)
                End If
            End If
        Next
        ' Removes from the grid exactly the rows still selected, which are the ones deleted above.
        XGrid1.GridView1.DeleteSelectedRows()
        ' If every row was removed, a new empty row is added so the grid keeps an editable line.
        If XGrid1.Rows.Count <= 0 Then XGrid1.GridView1.AddNewRow()

        ' Totals are recomputed only after all deletions, and then belge_toplam runs.
        T_TOPLAM_HESAPLA()

        belge_toplam()

        XGrid1.Focus()

    End Sub
    Public Sub HIZ_EkNotlar()
        ' Notes need a saved document because the notes form is keyed by K_ID and FTUR.Tag.
        If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then
            eyaz.eyazdll4.SORU("Uyarı", "Kaydedilmemiş belgeye Eknot girilemez. Önce belgeyi kaydedin.", "T")
            Exit Sub
        End If

        ' The form gets the document text, id, type text and type tag; not_oku runs before
        ' ShowDialog, and the form is disposed once the modal dialog closes.
        Dim NOT_ As New EK_NOTLAR
        NOT_.TextBox7.Text = TextBox7.Text
        NOT_.TextBox7.Tag = K_ID.Text
        NOT_.FTUR.Text = FTUR.Text
        NOT_.FTUR.Tag = FTUR.Tag
        NOT_.not_oku()
        NOT_.ShowDialog()
        NOT_.Dispose()
        TextBox9.Focus()
    End Sub

    Private Sub BIRIMLER_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BIRIMLER.KeyDown
        ' Left moves back to the quantity cell (sbrmmik) of the selected row; e.Handled stops the
        ' list from using the key itself, and any failure is silently ignored.
        If e.KeyCode = Keys.Left Then
            e.Handled = True
            Try
                XGrid1.Focus()
                XGrid1.GridView1.FocusedRowHandle = XGrid1.X_Secili_Satir

                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("sbrmmik")

                XGrid1.GridView1.ShowEditor()
            Catch ex As Exception

            End Try
        End If
        ' Enter or Right moves forward to the unit price cell (sbrmfiy) and opens its editor.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Then
            e.Handled = True
            Try
                XGrid1.Focus()
                XGrid1.GridView1.FocusedRowHandle = XGrid1.X_Secili_Satir

                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("sbrmfiy")
                XGrid1.GridView1.ShowEditor()

            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub BIRIMLER_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BIRIMLER.SelectedIndexChanged
        ' Item text holds the unit name in its first 30 characters and a multiplier from character
        ' 30 onward; a blank name, or a set CSW flag, exits before anything is written.
        If Trim(Mid(BIRIMLER.Text, 1, 30)) = "" Then Exit Sub
        If CSW = True Then Exit Sub
        Dim kod As String = ""
        Dim SATIR As Integer = 0
        Dim KOLON As Integer = 0
        Dim BIRFIY As Double = 0
        ' SW stays True during these writes so the cell-changed handler skips them.
        SW = True
        SATIR = XGrid1.CurrentCell.RowIndex
        KOLON = XGrid1.CurrentCell.ColIndex
        XGrid1.GridView1.SetRowCellValue(SATIR, "sabirim", Trim(Mid(BIRIMLER.Text, 1, 30)))

        BIRFIY = XGrid1.X_NULD(SATIR, "sfiyat")

        ' A missing or non-positive multiplier gives price sfiyat and multiplier 1; otherwise, for
        ' example with sfiyat 2.5 and a multiplier of 12, sbrmfiy becomes 30 and sbrmcarp 12.
        If Val(Trim(Mid(BIRIMLER.Text, 30, Len(BIRIMLER.Text)))) <= 0 Then
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", BIRFIY)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", 1)
        Else

            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", BIRFIY * Val(Trim(Mid(BIRIMLER.Text, 30, Len(BIRIMLER.Text)))))
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", Val(Trim(Mid(BIRIMLER.Text, 30, Len(BIRIMLER.Text)))))
        End If

        kod = XGrid1.X_NULA(SATIR, "skod")

        ' Only lines already stored (sid not zero) are recalculated and saved; T_KALEM_HESAPLA
        ' gets mode "D" for document type 54 and "H" otherwise.
        If XGrid1.X_NULN(SATIR, "sid") <> 0 Then
            SW = True
            If Val(FTUR.Tag) = 54 Then
                T_KALEM_HESAPLA(SATIR, "D")
            Else
                T_KALEM_HESAPLA(SATIR, "H")
            End If
            T_TOPLAM_HESAPLA()
            T_kalem_duzelt(SATIR, kod)
            ' Rows whose a_reftip is "A" also have their linked row refreshed through
            ' Tali_Satir_Guncelle.
            If XGrid1.X_NULA(SATIR, "a_reftip") = "A" Then Tali_Satir_Guncelle(SATIR)
            SW = False
        End If
        SW = False
    End Sub

    Private Sub XGrid1_XGrid_But_Click(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles XGrid1.XGrid_But_Click
        Dim SUTUN As String = ""
        Dim SATIR As Integer = 0
        Dim KOLON As Integer = 0

        ' The action depends on the focused column's name; SATIR comes from Sec_Sat.
        SUTUN = XGrid1.GridView1.FocusedColumn.Name
        SATIR = XGrid1.Sec_Sat
        KOLON = XGrid1.GridView1.FocusedColumn.ColumnHandle

        If Button7.Enabled = False Then
            eyaz.eyazdll4.SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            Exit Sub
        End If
        If SUTUN = "skod" Then
            ' Stock cannot be re-picked on a line that has a closed quantity, an "A" reference
            ' type, or a DPK or SPK reference, or whose non-zero itur differs from the document
            ' type.
            If XGrid1.X_NULD(XGrid1.Sec_Sat, "skar") <> 0 Then Exit Sub
            If XGrid1.X_NULA(XGrid1.Sec_Sat, "a_reftip") = "A" Or XGrid1.X_NULA(XGrid1.Sec_Sat, "a_reftur") = "DPK" Or XGrid1.X_NULA(XGrid1.Sec_Sat, "a_reftur") = "SPK" Then Exit Sub

            If eyaz.eyazdll4.NULN(XGrid1, SATIR, "itur") <> 0 Then
                If Val(FTUR.Tag) <> eyaz.eyazdll4.NULN(XGrid1, SATIR, "itur") Then
                    Exit Sub
                End If
            End If

            ' An unsaved document is saved first through EVRAK_EKLE; if that fails, no picker
            ' opens.
            If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then
                If EVRAK_EKLE() = False Then Exit Sub
            End If

            genel.F_STOK.ShowDialog()
            ' Tag "SEC" marks a confirmed pick. More than one selected row is added in bulk; a
            ' single pick writes skod with SW False, so the cell-changed handler adds the line
            ' through T_kalem_ekle when sid is 0.
            If genel.F_STOK.Tag = "SEC" Then
                If genel.F_STOK.DGV1.SelectedRowsCount > 1 Then
                    Secilenleri_Ekle(genel.F_STOK.DGV1)
                    Exit Sub
                Else
                    XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "skod", genel.F_STOK.KOD)
                End If
            End If

        End If
        '******************************************************************************
        If SUTUN = "rkod" Then
            '******************************************************************************
            Dim ref_ As New A_YARDIM
            ' The lookup form is limited to types "0,1,2" and given the row's sid before
            ' YUKLE("AGAC_Y") fills it.
            ref_.URETIM_TUR = "0,1,2"
            ref_.urt_cik_Sid = XGrid1.X_NULN(XGrid1.Sec_Sat, "sid")

            ref_.YUKLE("AGAC_Y")
            ref_.ShowDialog()

            ' A non-empty KOD means a row was chosen.
            If ref_.KOD <> "" Then

                ' The rid write happens with SW False and passes through the cell-changed handler;
                ' rkod and radi are then written under SW, so the handler's rkod lookup does not
                ' run again.
                XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "rid", ref_.DGV1.X_NULN(ref_.DGV1.X_Secili_Satir, "a_rid"))

                SW = True
                XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "rkod", ref_.KOD)
                XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "radi", ref_.ADI)
                SW = False
            End If

            ref_.Dispose()

        End If
        '******************************************************************************
    End Sub

    Private Sub XGrid1_XGrid_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        ' Writes made while SW is True are ignored, which stops handlers from triggering each
        ' other.
        If SW = True Then Exit Sub

        ' On SPK or DPK lines, a unit price of zero or less is replaced with the eskibrmfiy value.
        If e.Column.Name = "sbrmfiy" And XGrid1.X_NULD(e.RowHandle, "sbrmfiy") <= 0 And (XGrid1.X_NULA(e.RowHandle, "a_reftur") = "SPK" Or XGrid1.X_NULA(e.RowHandle, "a_reftur") = "DPK") Then
            SW = True
            XGrid1.GridView1.SetRowCellValue(e.RowHandle, e.Column, eskibrmfiy)
            SW = False
            Exit Sub
        End If

        ' A quantity of zero or less is replaced with eskiMik; this write is made without SW, so
        ' the handler runs again for the restored value.
        If e.Column.Name = "sbrmmik" And XGrid1.X_NULD(e.RowHandle, "sbrmmik") <= 0 Then
            XGrid1.GridView1.SetRowCellValue(e.RowHandle, e.Column, eskiMik)
            Exit Sub
        End If

        Dim SQL As String = ""
        Dim tablo As New DataTable
        Dim SUTUN As String = ""
        Dim SUTUN1 As String = ""
        Dim kod As String = ""
        Dim kolon As Integer = 0
        Dim SATIR As Integer = 0
        Dim kid As Long = 0
        Dim aid As Long = 0
        Dim sira As Long = 0
        kolon = e.Column.ColumnHandle
        SATIR = e.RowHandle
        ' A negative row handle (the new-item row) is kept, and the values read below come from that row.
        SUTUN = e.Column.Name
        SUTUN1 = e.Column.Name
        aid = XGrid1.X_NULN(SATIR, "a_id")
        sira = XGrid1.X_NULN(SATIR, "sira")
        kid = XGrid1.X_NULN(SATIR, "sid")
        kod = XGrid1.X_NULA(SATIR, "skod")
        ' Any edit hides the unit list; on a locked document the handler stops right after that.
        BIRIMLER.Visible = False
        If Button7.Enabled = False Then Exit Sub

        '******************************************************************************
        If SUTUN1 = "sbrmmik" Then
            '******************************************************************************
            If XGrid1.X_NULD(SATIR, "skar") > XGrid1.X_NULD(SATIR, "sbrmmik") Then
                ' The quantity cannot drop below the closed amount. For example, with skar 5, an
                ' entry of 3 is reset to 5 after the warning.
                eyaz.eyazdll4.MKUTU("Miktar Kapanandan Az Olamaz.", "T", "Uyarı")
                SW = True
                XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmmik", XGrid1.X_NULD(SATIR, "skar"))
                SW = False
            End If
        End If
        '******************************************************************************
        If SUTUN1 = "sdovadi" Then
            '******************************************************************************
            SW = True
            ' The typed currency code is looked up in tbl_doviz to fill sdovtur, and then the rate
            ' for that currency and TextBox5's text fills sdovkur.
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtur", Val(eyaz.eyazdll4.VT_BILGI("tbl_doviz", "a_kod", "a_id", eyaz.eyazdll4.NULA(XGrid1, SATIR, "sdovadi"))))
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovkur", eyaz.eyazdll4.doviz_kuru(eyaz.eyazdll4.NULN(XGrid1, SATIR, "sdovtur"), TextBox5.Text))
            SW = False
        End If
        '******************************************************************************
        If SUTUN = "skod" Then
            '******************************************************************************
            If kid = 0 Then
                ' A code typed on an unsaved line (sid 0) adds a new line and exits before the
                ' generic update below.
                SW = True
                T_kalem_ekle(SATIR, kod, 1)
                SW = False
                Exit Sub
            End If
        End If
        '******************************************************************************

        If SUTUN = "rkod" Then
            ' The typed code is looked up in uagacmas rows with a_tur 63, with quotes doubled, and
            ' id, code and name are taken from the first result row.
            SW = True
            SQL = ""
            SQL = "SELECT     a_tur, a_id, a_kod, a_sipadi, a_cari_id"
            SQL = SQL & " FROM " & eyaz.eyazdll4.KUL.tper & "uagacmas"
            SQL = SQL & " WHERE (a_tur = 63) AND (a_kod = N'" & Replace(XGrid1.X_NULA(XGrid1.CurrentCell.RowIndex, "rkod"), "'", "''") & "')"
            tablo = eyaz.eyazdll4.SQL_TABLO(SQL, "T", False, False, False)

            XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "rid", eyaz.eyazdll4.NULN(tablo, 0, "a_id"))
            XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "rkod", eyaz.eyazdll4.NULA(tablo, 0, "a_kod"))
            XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "radi", eyaz.eyazdll4.NULA(tablo, 0, "a_sipadi"))
            SW = False

        End If

        ' Every change that reaches this point is saved through T_kalem_duzelt under SW; after
        ' that, BAS_BILGI runs for the code, but only while SUREC is False.
        SW = True
        T_kalem_duzelt(e.RowHandle, kod)

        If XGrid1.X_NULA(e.RowHandle, "a_reftip") = "A" Then
            Tali_Satir_Guncelle(e.RowHandle)
        End If

        If SUREC = False Then genel.BAS_BILGI(kod, Label45, Val(TextBox12.Tag))
        SW = False
    End Sub

End Class
