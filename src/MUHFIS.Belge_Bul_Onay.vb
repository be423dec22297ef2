' Holds the voucher form's routines for the line grid, VAT lines, description copy and paste,
' finding and locking a voucher, clearing the form, and posting or withdrawing an approved
' voucher. The current voucher is identified by the type in FTUR.Tag and the id in K_ID.
' belge_bul, yeni_kayit and KDV_ISLE pass those two values to muhasebe_fisi, and belge_onay builds
' its SQL from them. Line edits raise SW while cells are written, then call T_TOPLAM_HESAPLA and
' either T_kalem_ekle or T_kalem_duzelt. The approved state read from a_kesin sets BFis_Kaydet's
' text and disables Button7, and ACK_YAPISTIR refuses to paste while Button7 is disabled.
Imports System
Imports Microsoft.VisualBasic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Math
Imports System.Data
Imports System.Data.SqlClient
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraEditors.Repository
Imports EyazWorks

Partial Public Class MUHFIS : Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plays the default system beep; MessageBeep with -1 asks for the simple speaker beep.
    ''' </summary>
    Public Sub CallMyDll()
        MessageBeep(-1)
    End Sub

    ''' <summary>
    ''' Builds the voucher line grid: loads three lookup tables, defines 18 columns indexed 0 to 17,
    ''' then calls X_Tasarim_Yukle and sets view options. Field names such as skod, sadi, sborc,
    ''' salacak, sack and sira are the keys the other routines use to read and write cells, so
    ''' renaming one here breaks them.
    ''' </summary>
    Sub Grid1_Yukle()
        Dim SQLCUM As String
        Dim TBL As New DataTable

        Dim Top_birim As Long = 0
        Dim TBL1 As New DataTable
        Dim TBLFTUR As New DataTable
        Dim DOVTBL As New DataTable

        Dim fontulsal As New Font("Arial", 8, FontStyle.Bold)

        SQLCUM = ""
        ' Document types from the period's maxid table, ordered by type then name; the alias
        ' a_belgetur matches the field name of the Belge Türü column.
        SQLCUM = "SELECT a_id, a_adi as a_belgetur"
        SQLCUM &= " FROM " & KUL.tper & "maxid"
        SQLCUM &= " ORDER BY a_tur, a_adi"
        TBLFTUR = SQL_TABLO(SQLCUM, "T", False, False, False)


        SQLCUM = ""
        ' Only accounts whose a_tur is T are offered in the Hesap Kodu lookup.
        SQLCUM = "SELECT a_kod, a_adi"
        SQLCUM &= " FROM " & KUL.tfrm & "muhpln"
        SQLCUM &= " WHERE a_tur = N'T'"
        SQLCUM &= " ORDER BY a_kod"
        TBL1 = SQL_TABLO(SQLCUM, "T", False, False, False)


        SQLCUM = ""
        ' Currency list for the Doviz Cinsi column; this table name has no KUL prefix.
        SQLCUM = "SELECT a_id, a_kod"
        SQLCUM &= " FROM tbl_doviz"
        SQLCUM &= " ORDER BY a_kod"
        DOVTBL = SQL_TABLO(SQLCUM, "T", False, False, False)


        XGrid1.X_Kolon_Ekle("T", 0, " ", "bos", 5, 5, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontulsal)
        XGrid1.X_Kolon_Ekle("T", 1, "Sıra", "sira", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontulsal)
        XGrid1.X_Kolon_Ekle("T", 2, "Sıra No", "sirano", 80, 5, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontulsal)
        XGrid1.X_Kolon_Ekle("T", 3, "Hesap_Id", "sid", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontulsal)
        ' Lookup-backed columns (XCB, CBROO) take their DataTable as the second argument, before
        ' the column index.
        XGrid1.X_Kolon_Ekle("XCB", TBL1, 4, "Hesap Kodu", "skod", 100, 20, "", "", Nothing, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontulsal)
        XGrid1.X_Kolon_Ekle("T", 5, "Hesap Adı", "sadi", 150, 200, "", "", Nothing, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontulsal)
        XGrid1.X_Kolon_Ekle("T", 6, "Açıklama", "sack", 200, 512, "", "", Nothing, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontulsal)
        XGrid1.X_Kolon_Ekle("T", 7, "Belge No", "sbno", 200, 512, "", "", Nothing, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontulsal)
        XGrid1.X_Kolon_Ekle("TB", 8, "Belge Tarihi", "starih", 100, 100, TTAR.TARIH(), "", Nothing, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontulsal)
        XGrid1.X_Kolon_Ekle("HM", 9, "Borç", "sborc", 100, 10, "0", "###,###.00", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontulsal)
        XGrid1.X_Kolon_Ekle("HM", 10, "Alacak", "salacak", 100, 10, "0", "###,###.00", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontulsal)
        XGrid1.X_Kolon_Ekle("T", 11, "S", "S", 50, 50, "", "", Nothing, True, True, Color.Red, Color.White, DataGridViewColumnSortMode.NotSortable, fontulsal)

        XGrid1.X_Kolon_Ekle("CBROO", DOVTBL, 12, "Doviz Cinsi", "sdov", 100, 100, "", "", Nothing, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontulsal)
        XGrid1.X_Kolon_Ekle("HM", 13, "Döviz Kur", "sdovkur", 80, 100, "", "", Nothing, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontulsal)
        XGrid1.X_Kolon_Ekle("T", 14, "Döviz Borç", "sdovborc", 100, 10, "", "###,###.00", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontulsal)
        XGrid1.X_Kolon_Ekle("T", 15, "Döviz Alacak", "sdovalacak", 100, 10, "", "###,###.00", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontulsal)

        XGrid1.X_Kolon_Ekle("CBROO", TBLFTUR, 16, "Belge Türü", "a_belgetur", 100, 100, "", "", Nothing, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontulsal)
        XGrid1.X_Kolon_Ekle("TB", 17, "Vade Tarihi", "a_vtarih", 100, 100, "", "", Nothing, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontulsal)


        XGrid1.X_Tasarim_Yukle()

        XGrid1.GridView1.OptionsView.ShowGroupPanel = False
        XGrid1.GridView1.RowHeight = 25
        XGrid1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        ' Cell-level multi-select is on, so KDV_ISLE clears the selection before it reselects a
        ' row.
        XGrid1.GridView1.OptionsSelection.MultiSelect = True
        XGrid1.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        XGrid1.Renk_Tayfi = True
        XGrid1.MenuItem28.Enabled = False
        XGrid1.Filtre_Kapat()

    End Sub

    ''' <summary>
    ''' Fills the focused blank row as a VAT line derived from the row above. KOD selects one VAT
    ''' definition, and an empty KOD takes the first row with a_gecerli = E. DH = H adds tax on top
    ''' of the previous amount, while DH = D treats the previous amount as gross and splits it into
    ''' net and tax. Any other DH writes nothing but still reloads and refocuses.
    ''' </summary>
    Sub KDV_ISLE(ByVal KOD As String, ByVal DH As String)
        Dim SQLCUM As String = ""
        Dim TBL As New DataTable
        Dim HSK As String
        Dim HID As String, ORAN As Double
        Dim tutacak As Double
        Dim BORCTOPLAM, ALACAKTOPLAM As Double
        Dim sender As Object = New Object()
        Dim AKYS As KeyEventArgs = New KeyEventArgs(Keys.Enter)

        Dim aktif_colon As String = ""
        Dim AKATPS, AKATLR As Long

        ' AKATPS is captured before any edit, and it is used at the end to restore the selection
        ' after the reload.
        aktif_colon = XGrid1.GridView1.FocusedColumn.Name
        AKATPS = XGrid1.Sec_Sat
        AKATLR = XGrid1.GridView1.FocusedColumn.ColumnHandle

        ' Runs only on a blank row; an existing code or name leaves the row untouched.
        If Trim(XGrid1.X_NULA(AKATPS, "skod")) <> "" Then Exit Sub
        If Trim(XGrid1.X_NULA(AKATPS, "sadi")) <> "" Then Exit Sub


        If KOD <> "" Then
            SQLCUM = ""
            SQLCUM = "SELECT a_kod, a_gecerli, a_adi, a_hpkod, a_oran"
            SQLCUM &= " FROM " & KUL.tfrm & "muhkdv "
            SQLCUM &= " WHERE (a_kod = N'" & Replace(KOD, "'", "''") & "')"
        Else
            SQLCUM = ""
            SQLCUM = "SELECT a_kod, a_gecerli, a_adi, a_hpkod, a_oran"
            SQLCUM &= " FROM " & KUL.tfrm & "muhkdv "
            SQLCUM &= " WHERE (a_gecerli = N'E')"
        End If
        TBL = SQL_TABLO(SQLCUM, "T", False, False, False)

        ' Only the first matching VAT row is used. a_hpkod names the account that receives the
        ' tax, and a_oran is the percentage.
        If TBL.Rows.Count = 0 Then Exit Sub
        HID = NULA(TBL, 0, "a_hpkod")
        ORAN = NULD(TBL, 0, "a_oran")


        ' The VAT account must be found and must not be of type A. An A account shows a warning,
        ' moves focus to ListBox1 and stops. HPS.BILGI holds the found account's id, code and name
        ' for the writes below.
        If HPS.F_HP_BUL(HID) Then
            HSK = HPS.BILGI.a_02_kod
            If HPS.BILGI.a_04_tur = "A" Then
                SORU("Uyarı", Sozlukde_Bul("Kdv ayrımı için kullanılan hesap ", L_LISAN) & HSK & Sozlukde_Bul(" bir ana hesaptır. Fişe işlenemez.", L_LISAN), "T")
                ListBox1.Focus()
                Exit Sub
            End If
        Else
            Exit Sub
        End If


        Try
            ' The base amount comes from the row directly above. On the first row that index is
            ' -1, and any exception from the read ends the routine without changes.
            BORCTOPLAM = XGrid1.X_NULD(AKATPS - 1, "sborc")
            ALACAKTOPLAM = XGrid1.X_NULD(AKATPS - 1, "salacak")

            ' Nothing is derived when both sides of the previous row are zero.
            If BORCTOPLAM = 0.0 And ALACAKTOPLAM = 0.0 Then
                Exit Sub
            End If

        Catch ex As Exception
            Exit Sub
        End Try


        If DH = "H" Then
            ' SW stays raised while cells are written and is lowered before totals are recomputed
            ' and the line is saved.
            SW = True

            XGrid1.GridView1.SetRowCellValue(AKATPS, "sid", HPS.BILGI.a_01_id)
            XGrid1.GridView1.SetRowCellValue(AKATPS, "skod", HSK)
            XGrid1.GridView1.SetRowCellValue(AKATPS, "sadi", HPS.BILGI.a_03_adi)


            ' Debit takes priority when it is non-zero, so a base row with both sides filled
            ' yields only a debit VAT line. Example: debit 1000 at rate 18 gives 1000 / 100 * 18 =
            ' 180 in sborc, rounded by kurus to 2 places.
            If BORCTOPLAM <> 0.0 Then
                tutacak = BORCTOPLAM / 100 * ORAN
                XGrid1.GridView1.SetRowCellValue(AKATPS, "sborc", kurus(tutacak, 2))
            Else
                tutacak = ALACAKTOPLAM / 100 * ORAN
                XGrid1.GridView1.SetRowCellValue(AKATPS, "salacak", kurus(tutacak, 2))
            End If

            ' The VAT line repeats the description of its base line.
            XGrid1.GridView1.SetRowCellValue(AKATPS, "sack", XGrid1.X_NULA(AKATPS - 1, "sack"))

            SW = False
            T_TOPLAM_HESAPLA()
            ' A sira of 0 marks a line not yet stored, so it is inserted; otherwise the existing
            ' line is updated.
            If XGrid1.X_NULN(AKATPS, "sira") = 0 Then T_kalem_ekle(AKATPS) Else T_kalem_duzelt(AKATPS)
        End If



        If DH = "D" Then
            SW = True

            XGrid1.GridView1.SetRowCellValue(AKATPS, "sid", HPS.BILGI.a_01_id)
            XGrid1.GridView1.SetRowCellValue(AKATPS, "skod", HSK)
            XGrid1.GridView1.SetRowCellValue(AKATPS, "sadi", HPS.BILGI.a_03_adi)

            ' Gross-to-net split. Example: debit 1180 at rate 18 gives net 1180 / 1.18 = 1000, so
            ' this row gets 180 and the row above is rewritten to 1000. The tax is gross minus the
            ' unrounded net, and each part is rounded separately by kurus.
            If BORCTOPLAM <> 0.0 Then
                tutacak = BORCTOPLAM / (1 + (ORAN / 100))
                XGrid1.GridView1.SetRowCellValue(AKATPS, "sborc", kurus(BORCTOPLAM - tutacak, 2))
                XGrid1.GridView1.SetRowCellValue(AKATPS - 1, "sborc", kurus(tutacak, 2))
            Else
                tutacak = ALACAKTOPLAM / (1 + (ORAN / 100))
                XGrid1.GridView1.SetRowCellValue(AKATPS, "salacak", kurus(ALACAKTOPLAM - tutacak, 2))
                XGrid1.GridView1.SetRowCellValue(AKATPS - 1, "salacak", kurus(tutacak, 2))
            End If

            XGrid1.GridView1.SetRowCellValue(AKATPS, "sack", XGrid1.X_NULA(AKATPS - 1, "sack"))


            SW = False
            T_TOPLAM_HESAPLA()
            If XGrid1.X_NULN(AKATPS, "sira") = 0 Then T_kalem_ekle(AKATPS) Else T_kalem_duzelt(AKATPS)
            ' The base row's amount changed too, so it is saved as well, always as an update.
            T_kalem_duzelt(AKATPS - 1)

        End If

        ' After muhasebe_fisi runs with the current type and id, the VAT row is reselected and
        ' focus moves to its description cell; errors in this step are ignored.
        Dim yeni_kolon As Integer = 0
        Try
            yeni_kolon = AKATPS
        Catch ex As Exception
            yeni_kolon = 0
        End Try
        muhasebe_fisi(Val(FTUR.Tag), Val(K_ID.Text))

        Try
            XGrid1.GridView1.ClearSelection()
            XGrid1.X_Secili_Satir = yeni_kolon
            XGrid1.Focus()
            XGrid1.GridView1.SelectRow(yeni_kolon)
            XGrid1.X_SetCurrentCell(yeni_kolon, "sack")
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Copies the selected line's description to the clipboard; if the read fails, an empty string
    ''' is copied instead.
    ''' </summary>
    Sub ACK_KOPYALA()
        Dim KOPYA As String
        Try
            KOPYA = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "sack")
        Catch ex As Exception
            KOPYA = ""
        End Try
        Clipboard.SetDataObject(KOPYA)
    End Sub

    ''' <summary>
    ''' Pastes clipboard text into the selected line's description and saves that line. A disabled
    ''' Button7 marks an approved voucher (see belge_bul), so pasting is blocked there. Non-text
    ''' clipboard content clears the description, and any error is swallowed.
    ''' </summary>
    Sub ACK_YAPISTIR()
        Dim PASTAKI As String
        If Button7.Enabled = False Then Exit Sub

        Try
            If Clipboard.GetDataObject().GetDataPresent(DataFormats.Text) Then
                PASTAKI = Clipboard.GetDataObject().GetData(DataFormats.Text).ToString
            Else
                PASTAKI = ""
            End If

            XGrid1.GridView1.SetRowCellValue(XGrid1.X_Secili_Satir, "sack", PASTAKI)
            T_kalem_duzelt(XGrid1.X_Secili_Satir)
        Catch ex As Exception
            PASTAKI = ""
        End Try

    End Sub

    ''' <summary>
    ''' Posts the voucher in FTUR.Tag and K_ID when onay is 1, withdraws it when onay is 0, and does
    ''' nothing for other values. Account balances are adjusted from the grid rows rather than from
    ''' database rows, so the grid must hold this voucher's lines when it is called.
    ''' </summary>
    Sub belge_onay(ByVal onay As Long)
        Dim i As Long
        Dim SQLCUM As String
        Dim HSK As String
        Dim hbrc, hbal As Double


        If onay = 1 Then
            SQLCUM = ""
            ' Copies the header from muhmas to mizmas. The details are copied only if this
            ' succeeds, and balances are posted only if both copies succeed.
            SQLCUM &= " INSERT INTO " & KUL.tper & "mizmas  (a_tur, a_id, a_kod, a_bno, a_yevmno, a_tarih, a_ack, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_statu)"
            SQLCUM &= " SELECT a_tur, a_id, a_kod, a_bno, a_yevmno, a_tarih, a_ack, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_statu"
            SQLCUM &= " FROM   " & KUL.tper & "muhmas"
            SQLCUM &= " WHERE  (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            If SQL_KOS(SQLCUM, True) = True Then

                SQLCUM = ""
                SQLCUM &= " INSERT INTO " & KUL.tper & "mizdet (a_tur, a_id, a_sira, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, a_alacak, a_bloke, a_kesin,"
                SQLCUM &= "  a_did, a_dtut,a_dtuta, a_dkur, a_sirano, a_belgetur)"
                SQLCUM &= " SELECT a_tur, a_id, a_sira, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, a_alacak, a_bloke, a_kesin, a_did, a_dtut, a_dtuta, a_dkur, a_sirano, a_belgetur"
                SQLCUM &= " FROM   " & KUL.tper & "muhdet"
                SQLCUM &= " WHERE  (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                If SQL_KOS(SQLCUM, True) = True Then
                    ' Each grid row adds its debit and credit to its account code's balance
                    ' through F_HP_bakiye_isle.
                    For i = 0 To XGrid1.Rows.Count - 1

                        HSK = NULA(XGrid1, i, "skod")
                        hbrc = NULD(XGrid1, i, "sborc")
                        hbal = NULD(XGrid1, i, "salacak")

                        HPS.F_HP_bakiye_isle(HSK, hbrc, hbal)
                    Next
                End If
            End If
        End If


        ' Withdrawal deletes the header and detail rows from the miz tables, then reverses each
        ' grid row's amounts with F_HP_bakiye_sil. The reversal runs regardless of the delete
        ' results.
        If onay = 0 Then
            SQLCUM = ""
            SQLCUM = "DELETE FROM " & KUL.tper & "mizmas"
            SQLCUM &= " WHERE  (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(SQLCUM)

            SQLCUM = ""
            SQLCUM = "DELETE FROM " & KUL.tper & "mizdet"
            SQLCUM &= " WHERE  (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(SQLCUM)

            For i = 0 To XGrid1.Rows.Count - 1

                HSK = NULA(XGrid1, i, "skod")
                hbrc = NULD(XGrid1, i, "sborc")
                hbal = NULD(XGrid1, i, "salacak")

                HPS.F_HP_bakiye_sil(HSK, hbrc, hbal)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Clears the form for a new voucher. When called from Button11, it asks for confirmation only
    ''' if the form is already in the new-record state. Calls from elsewhere, such as belge_bul,
    ''' clear the form without asking.
    ''' </summary>
    Sub yeni_kayit(ByVal Yer As String)

        If Yer = "Button11" Then
            If KKON.Text = X_YENI_KAYIT Then
                If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
            End If

        End If

        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green

        ' Belge_Ac runs while K_ID still holds the previous voucher's id, which is cleared below,
        ' so this call must stay ahead of the reset.
        If TabControl1.SelectedIndex = 1 Then
            Belge_Ac("MUHFIS", Val(FTUR.Tag), Val(K_ID.Text), 0)
        End If


        TextBox5.Text = DateTime.Now.ToShortDateString
        TextBox3.Text = "0"
        TextBox7.Text = ""
        TextBox7.Tag = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
        K_ID.Text = ""
        K_ID.Tag = ""
        BFis_Kaydet.Text = XL_ONAYLA
        Txt_Grp4.Text = ""
        Txt_Grp4.Tag = ""
        Txt_Grp3.Text = ""
        Txt_Grp3.Tag = ""
        Txt_Grp2.Text = ""
        Txt_Grp2.Tag = ""
        Txt_Grp1.Text = ""
        Txt_Grp1.Tag = ""

        ComboBox2.Enabled = True
        TextBox7.Enabled = True
        TextBox7.ReadOnly = False
        Button10.Enabled = True
        TextBox5.Enabled = True

        Label12.Text = ""
        Label5.Text = ""
        BFis_Kaydet.Text = XL_ONAYLA
        Button7.Enabled = True

        ' Passes -1 for both type and id to muhasebe_fisi; K_ID is already empty at this point.
        muhasebe_fisi(-1, -1)

        XGrid1.GridView1.OptionsBehavior.Editable = True

        TextBox7.ReadOnly = False
        TextBox7.Focus()
    End Sub

    ''' <summary>
    ''' Loads the voucher of type tur with code kod, or clears the form for a new voucher when none
    ''' exists. With kontrol = 1 it first locks the stored voucher, and that check looks it up from
    ''' FTUR.Tag and TextBox7.Text rather than from the arguments.
    ''' </summary>
    Sub belge_bul(ByVal tur As Double, ByVal kod As String, ByVal kontrol As Long)
        Dim SQLCUM As String
        Dim TBL As New DataTable
        Dim TBLX As New DataTable

        If kontrol = 1 Then
            SQLCUM = ""
            SQLCUM = "SELECT a_tur, a_id, a_kod "
            SQLCUM &= " FROM " & KUL.tper & "muhmas"
            SQLCUM &= " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_kod = N'" & Replace(TextBox7.Text, "'", "''") & "'"
            TBLX = SQL_TABLO(SQLCUM, "T", False, False, False)

            ' Locking happens only when a non-zero id is read. A voucher locked elsewhere shows a
            ' warning and stops the load, and a failed lock attempt stops it without a message.
            Dim x As Long = NULN(TBLX, 0, "a_id")

            If x <> 0 Then
                If Belge_Kilitli_mi("MUHFIS", Val(FTUR.Tag), x, 0) = True Then
                    SORU("Dikkat", "Belge başkaları tarafından kullanılıyor.", "T")
                    Try
                        TextBox7.Focus()
                    Catch ex As Exception
                    End Try
                    Exit Sub
                Else
                    If Belge_Kilitle("MUHFIS", Val(FTUR.Tag), x, 0) = False Then
                        Exit Sub
                    End If
                End If
            End If
        End If


        SQLCUM = "SELECT a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_yevmno, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin"
        SQLCUM &= " FROM " & KUL.tper & "muhmas"
        SQLCUM &= " WHERE a_tur = " & tur & " AND a_kod = N'" & Replace(kod, "'", "''") & "'"
        TBL = SQL_TABLO(SQLCUM, "T", False, False, False)

        If TBL.Rows.Count <> 0 Then
            ' A non-zero a_kesin marks the voucher as approved. The button then shows
            ' XL_ONAYIPTAL, Button7 is disabled and the code box becomes read-only, which
            ' ACK_YAPISTIR relies on.
            If NULN(TBL, 0, "a_kesin") <> 0 Then
                BFis_Kaydet.Text = XL_ONAYIPTAL
                Button7.Enabled = False
                TextBox7.ReadOnly = True
            Else
                BFis_Kaydet.Text = XL_ONAYLA
                Button7.Enabled = True
                TextBox7.ReadOnly = False
            End If

            TextBox5.Text = TTAR.KTAR(Trim(NULA(TBL, 0, "a_tarih")))
            TextBox3.Text = Trim(NULA(TBL, 0, "a_yevmno"))
            TextBox7.Text = Trim(NULA(TBL, 0, "a_kod"))
            TextBox8.Text = Trim(NULA(TBL, 0, "a_bno"))
            TextBox9.Text = Trim(NULA(TBL, 0, "a_ack"))
            K_ID.Text = Trim(NULA(TBL, 0, "a_id"))
            ' K_ID.Tag keeps a copy of the loaded id alongside the displayed text.
            K_ID.Tag = K_ID.Text

            muhasebe_fisi(tur, Val(K_ID.Text))
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            ' Totals are recomputed only after muhasebe_fisi has been called for the loaded
            ' voucher.
            T_TOPLAM_HESAPLA()
            TextBox7.Focus()

        Else
            ' No voucher matched. Yer is not Button11 here, so the form is cleared without a
            ' prompt.
            yeni_kayit("Belge_Bul")
        End If
    End Sub
End Class
