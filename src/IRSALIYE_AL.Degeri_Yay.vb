' Handles the grid edits and button and menu actions of a goods-receipt form. It guards row edits,
' reopens a quantity dialog for rows of type "A", opens helper dialogs (stock movements, stock
' quantity, price list, barcode reading, stock sufficiency) and copies the selected row's value
' down to later rows. The handlers share form state: FTUR.Tag holds the document type, K_ID.Text
' the document id, TextBox19.Tag the account id and TextBox12.Tag the warehouse. When a quantity
' is accepted, the item, total, correction, info and sub-row updates run in a fixed order while SW
' is True.
Imports eyaz.eyazdll4

Partial Public Class IRSALIYE_AL
    Inherits System.Windows.Forms.Form

    Private Sub XGrid1_XGrid_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanging
        Dim kolonadi As String = ""
        Dim Satirno As Integer = 0


        Dim ssqll As String
        Dim DT1 As New DataTable
        kolonadi = e.Column.Name
        Satirno = XGrid1.CurrentCell.RowIndex
        ' Only rows whose a_reftip is "A" are handled here; edits on other rows pass through
        ' unchanged.
        If XGrid1.X_NULA(Satirno, "a_reftip") = "A" Then
            ' The in-grid editor is closed for skod, sbrmmik and sabirim, so these values are not
            ' typed directly; sbrmmik is set through the dialog below instead.
            If kolonadi = "skod" Or kolonadi = "sbrmmik" Or kolonadi = "sabirim" Then XGrid1.GridView1.HideEditor()
            ' When a_sipdur is 1, every column of the row is blocked with a warning, not only the
            ' three above.
            If Val(XGrid1.X_NULA(Satirno, "a_sipdur")) = 1 Then
                MKUTU("Siparişten Gelen Bir Ana Stok Miktarı Değiştirilemez", "T", "Uyarı")
                XGrid1.GridView1.HideEditor()
                Exit Sub
            End If
            If kolonadi = "sbrmmik" Then
                Dim BASKAS As New STOK_RBK_GC
                BASKAS.E_Tur = Val(FTUR.Tag)
                BASKAS.E_Id = Val(K_ID.Text)
                BASKAS.E_Sira = XGrid1.X_NULN(Satirno, "sira")
                BASKAS.E_MODUL = "AIRS"
                ' The dialog is prepared with the row's stock id. The assortment id and quantity
                ' are then read from the stkcdet row that matches this document type, document id
                ' and line sira.
                BASKAS.Hazirlan(XGrid1.X_NULN(Satirno, "sid"))
                ssqll = ""
                ssqll = "SELECT a_asorti_id, a_asorti_mik"
                ssqll = ssqll + " FROM " + KUL.tper + "stkcdet"
                ssqll = ssqll + " WHERE a_tur=" & Val(FTUR.Tag) & " AND a_id=" & Val(K_ID.Text)
                ssqll = ssqll + " AND a_sira=" & NULN(XGrid1, Satirno, "sira")
                DT1 = SQL_TABLO(ssqll, "T", False, False, False)
                BASKAS.E_Asorti_Id = NULN(DT1, 0, "a_asorti_id")
                BASKAS.E_Asorti_Miktar = NULN(DT1, 0, "a_asorti_mik")
                BASKAS.ShowDialog()
                ' A Tag of "1" means the dialog was confirmed; otherwise the grid is left as it
                ' was.
                If BASKAS.Tag = "1" Then
                    SW = True
                    XGrid1.GridView1.SetRowCellValue(Satirno, "sbrmmik", BASKAS.T_MIK)
                    ' The base quantity is the entered unit quantity times the row's unit factor
                    ' sbrmcarp, e.g. 3 units with a factor of 12 give 36.
                    XGrid1.GridView1.SetRowCellValue(Satirno, "smik", BASKAS.T_MIK * XGrid1.X_NULD(Satirno, "sbrmcarp"))


                    ' Document type 98 passes "D" to the item calculation; every other type passes
                    ' "H".
                    If Val(FTUR.Tag) = 98 Then
                        T_KALEM_HESAPLA(e.RowHandle, "D", kolonadi)
                    Else
                        T_KALEM_HESAPLA(e.RowHandle, "H", kolonadi)
                    End If

                    ' Totals are computed after the item line. The row correction, the stock info
                    ' label for the chosen warehouse and the sub-row refresh follow, all still
                    ' under SW.
                    T_TOPLAM_HESAPLA()
                    T_kalem_duzelt(e.RowHandle, XGrid1.X_NULA(Satirno, "skod"))
                    BAS_BILGI(XGrid1.X_NULA(Satirno, "skod"), Label45, Val(TextBox12.Tag))
                    Tali_Satir_Guncelle(Satirno)
                    SW = False
                End If
                BASKAS.Dispose()
            End If


        End If

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' The movement form gets the selected row's stock id and name, plus the account, type and
        ' date, before HareketBulGetir loads the records.
        F_STOKHRK.Stok_ID = NULN(XGrid1, XGrid1.X_Secili_Satir, "sid")
        F_STOKHRK.Lbl_Stok.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
        F_STOKHRK.Cari_ID = Val(TextBox19.Tag)
        F_STOKHRK.FTUR = Val(FTUR.Tag)
        F_STOKHRK.Tarih = TextBox5.Text
        F_STOKHRK.Visible = True
        F_STOKHRK.HareketBulGetir()
    End Sub

    Private Sub Label48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label48.Click
        Dim SMKD As String = NULA(XGrid1, XGrid1.CurrentCell.RowIndex, "skod")
        ' No dialog opens for a row without a stock code.
        If SMKD <> "" Then
            Dim SMIK As New STOK_MIKTAR
            SMIK.BUL_KOD(SMKD)
            SMIK.ShowDialog()
            SMIK.Dispose()
        End If
    End Sub


    Private Sub B_FLST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_FLST.Click
        ' An account must be chosen first, because the price list dialog is filtered by the
        ' account id.
        If Val(TextBox19.Tag) = 0 Then
            MKUTU("Cari Hesap Seçilmeden Fiyat Listesi Seçilemez.", "T", "Uyarı")
            Exit Sub
        End If
        Dim Flist2 As New FListe_Y
        Flist2.Cari_Id = Val(TextBox19.Tag)

        Flist2.ShowDialog()
        ' Tag "1" takes the chosen list's name and id, "-1" clears the list to empty text and id
        ' 0, and any other result keeps the current list.
        If Flist2.Tag = "1" Then
            Me.L_FLISTE.Text = Flist2.DGV1.X_NULA(Flist2.DGV1.X_Secili_Satir, "a_adi")
            Me.L_FLISTE.Tag = Flist2.DGV1.X_NULN(Flist2.DGV1.X_Secili_Satir, "a_id")
        End If
        If Flist2.Tag = "-1" Then
            Me.L_FLISTE.Text = ""
            Me.L_FLISTE.Tag = 0
        End If
        Flist2.Dispose()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Barcode entry needs a saved document, and it is refused when Button7 is disabled.
        If KKON.Text = X_YENI_KAYIT Then
            MKUTU("Belge Kaydedilmeden Stok Eklenemez.", "T", "Uyarı")
            Exit Sub
        End If
        If Button7.Enabled = False Then
            MKUTU("Onaylı Belgeye Stok Eklenemez.", "T", "Uyarı")
            Exit Sub
        End If
        Dim KBarkod As New KareBarkodOku
        KBarkod.F_TUR.Text = Val(FTUR.Tag)
        KBarkod.F_Tarih.Text = TextBox5.Text
        KBarkod.F_ID.Text = K_ID.Text
        KBarkod.F_CARI.Text = Val(TextBox19.Tag)
        KBarkod.F_Ambar.Text = Val(TextBox12.Tag)

        KBarkod.ShowDialog()
        KBarkod.Dispose()
        ' After the dialog the document lines are reloaded, then the totals and the document total
        ' are recomputed.
        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))

        T_TOPLAM_HESAPLA()
        belge_toplam()
    End Sub

    Private Sub Miktar_Yay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Miktar_Yay.Click
        ' Each button's Tag selects the target column in Degeri_Yay: 1 quantity, 2 unit price, 3
        ' VAT, 4 discount, 5 description.
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sbrmmik"), Val(Miktar_Yay.Tag))
    End Sub

    Private Sub BrmFiyat_Yay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrmFiyat_Yay.Click
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sbrmfiy"), Val(BrmFiyat_Yay.Tag))
    End Sub

    Private Sub Kdv_Yay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Kdv_Yay.Click
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "skdvo"), Val(Kdv_Yay.Tag))
    End Sub

    Private Sub Isk_Yay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Iskonto_Yay.Click
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sisko"), Val(Iskonto_Yay.Tag))
    End Sub

    Private Sub Ack_Yay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aciklama_Yay.Click
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULA(XGrid1.X_Secili_Satir, "sack"), Val(Aciklama_Yay.Tag))
    End Sub

    ''' <summary>
    ''' Copies Deger into one column from row Satir to the last grid row, then puts focus back on
    ''' the start row and that column. For example, with row 2 selected in 5 rows and Yer 2, sbrmfiy
    ''' is set on rows 2, 3 and 4. Rows above Satir are never touched, and a Yer outside 1 to 5
    ''' changes neither values nor the focused column.
    ''' </summary>
    Private Sub Degeri_Yay(ByVal Satir As Integer, ByVal Deger As Object, ByVal Yer As Integer)
        ' The save button showing XL_ONAYIPTAL marks an approved document, so nothing is copied.
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then
            MKUTU("Onaylanmış Belge Değiştirilemez. ", "T", "Uyarı")
            Exit Sub
        End If
        Dim i As Integer
        For i = Satir To XGrid1.Rows.Count - 1
            Select Case Yer
                Case 1
                    ' Cases 1 to 4 write numeric values through CDbl; case 5 writes the
                    ' description as text.
                    XGrid1.GridView1.SetRowCellValue(i, "sbrmmik", CDbl(Deger))

                Case 2
                    XGrid1.GridView1.SetRowCellValue(i, "sbrmfiy", CDbl(Deger))

                Case 3
                    XGrid1.GridView1.SetRowCellValue(i, "skdvo", CDbl(Deger))

                Case 4
                    XGrid1.GridView1.SetRowCellValue(i, "sisko", CDbl(Deger))

                Case 5
                    XGrid1.GridView1.SetRowCellValue(i, "sack", CStr(Deger))
            End Select
        Next
        XGrid1.GridView1.FocusedRowHandle = Satir
        Select Case Yer
            Case 1
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("sbrmmik")
            Case 2
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("sbrmfiy")
            Case 3
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skdvo")
            Case 4
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("sisko")
            Case 5
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("sack")
        End Select
    End Sub

    Sub LStok_Yeterlilik()
        ' Stock sufficiency is queried only for saved documents, sending this module as "GIRIS"
        ' with the document type and id.
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belgede Stok Yeterliliği Sorgulanamaz.", "T")
            Exit Sub
        End If
        Dim ssayfa As New Stok_Yeterlilik
        ssayfa.MODUL = "GIRIS"
        ssayfa.XTUR = Val(FTUR.Tag)
        ssayfa.XID = Val(K_ID.Text)
        ssayfa.ShowDialog()
        ssayfa.Dispose()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        LStok_Yeterlilik()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        ' Shows the GroupBox4 panel at a fixed size, fills the date box with TTAR.TARIH, clears
        ' the text box and focuses the date. Button28 hides the panel again.
        GroupBox4.Size = New Size(363, 122)

        GroupBox4.Visible = True
        Me.TbTarih1.TextBox1.Text = TTAR.TARIH
        Me.Tmetin1.Metin.Text = ""

        Me.TbTarih1.Focus()
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        GroupBox4.Visible = False
    End Sub

End Class
