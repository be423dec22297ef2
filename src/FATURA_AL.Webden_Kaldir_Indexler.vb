' Part of the FATURA_AL form: a menu handler takes the stock records behind the selected grid rows
' off web publication and stamps who changed them and when, a routine passes an ordered control
' list to genel.TabIndexAyarla, and a link opens the help dialog. The menu handler walks XGrid1
' row by row, sends two UPDATE statements per selected row through SQL_KOS, then shows one
' completion message.
Imports System.Net.Mail
Imports eyaz.eyazdll4
Imports eyaz.COKLUDIL
Imports eyaz.PARA
Imports eyaz.TARIH
Imports eyaz.MIKTAR
Imports eyaz.objelerim
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid


Partial Public Class FATURA_AL
    Inherits System.Windows.Forms.Form

    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        Dim S As String = ""
        Dim I As Integer = 0
        ' Rows are checked by index from 0 to RowCount - 1; with no rows or none selected nothing
        ' is written, yet the completion message still appears.
        For I = 0 To XGrid1.RowCount - 1
            If XGrid1.Rows(I).Selected Then
                S = ""
                S = "Update " & KUL.tfrm & "stok "
                S = S & " SET "
                S = S & " a_webyay  = 0  "
                ' The row's "sid" value is the stock key a_id, and the table name is KUL.tfrm
                ' followed by "stok".
                S = S & " WHERE(a_id = " & XGrid1.X_NULN(I, "sid") & ")"
                SQL_KOS(S, False)
                S = ""
                S = "Update " & KUL.tfrm & "stok "
                S = S & " SET "
                ' Val keeps only the leading number of KUL.KOD, so "12AB" gives 12 and a
                ' non-numeric code gives 0.
                S = S & " a_muser   =  " & Val(KUL.KOD) & " ,"
                S = S & " a_mdate   = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
                ' a_mtime joins the converted date, a space and the current short time in one
                ' string.
                S = S & " a_mtime   = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & " " & Now.ToShortTimeString & "'"
                S = S & " WHERE(a_id = " & XGrid1.X_NULN(I, "sid") & ")"
                SQL_KOS(S, False)
            End If
        Next
        MKUTU("İşlem Tamamlandı", "T", "Bilgi")
    End Sub
    Private Sub Indexler()
        ' Controls are added in the order they are passed to genel.TabIndexAyarla; handler is True
        ' for the text boxes, L_FLISTE and the grid, and False for the combo boxes, buttons and H_
        ' controls.
        Dim klst As New List(Of genel.TabIndexItem)

        klst.Add(New genel.TabIndexItem With {.kontrol = TextBox8, .handler = True})
        klst.Add(New genel.TabIndexItem With {.kontrol = TextBox19, .handler = True})
        klst.Add(New genel.TabIndexItem With {.kontrol = TextBox12, .handler = True})
        klst.Add(New genel.TabIndexItem With {.kontrol = TextBox5, .handler = True})
        klst.Add(New genel.TabIndexItem With {.kontrol = TextBox6, .handler = True})
        klst.Add(New genel.TabIndexItem With {.kontrol = TextBox16, .handler = True})
        klst.Add(New genel.TabIndexItem With {.kontrol = ComboBox4, .handler = False})
        klst.Add(New genel.TabIndexItem With {.kontrol = ComboBox6, .handler = False})
        klst.Add(New genel.TabIndexItem With {.kontrol = TextBox9, .handler = True})
        klst.Add(New genel.TabIndexItem With {.kontrol = L_FLISTE, .handler = True})

        klst.Add(New genel.TabIndexItem With {.kontrol = ComboBox17, .handler = False})
        ' The inner TextBox1 of Tsayi1 is listed, not Tsayi1 itself.
        klst.Add(New genel.TabIndexItem With {.kontrol = Tsayi1.TextBox1, .handler = True})
        klst.Add(New genel.TabIndexItem With {.kontrol = CB_IS_SUBE, .handler = False})
        klst.Add(New genel.TabIndexItem With {.kontrol = XGrid1, .handler = True})
        klst.Add(New genel.TabIndexItem With {.kontrol = BFis_Kaydet, .handler = False})
        klst.Add(New genel.TabIndexItem With {.kontrol = H_Combo, .handler = False})
        klst.Add(New genel.TabIndexItem With {.kontrol = H_Islem, .handler = False})

        genel.TabIndexAyarla(klst)
    End Sub


    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        ' Both branches open Yardim modally with FForm "FaturaAl-1", so the selected tab does not
        ' change which help is shown.
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            Dim I As New Yardim With {.FForm = "FaturaAl-1"}
            I.ShowDialog()
        Else
            Dim I As New Yardim With {.FForm = "FaturaAl-1"}
            I.ShowDialog()
        End If
    End Sub
End Class
