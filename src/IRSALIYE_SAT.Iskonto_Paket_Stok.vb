' Handlers on the sales dispatch form: small panel and dialog actions, spreading a general
' discount typed into TextBox20 over the grid rows, and paket_stok, which expands a package line
' into stored component lines. The discount keys work in two passes. First they write a_gsisko on
' the rows. Then, for each row with a stock code, they call T_kalem_duzelt, and also
' Tali_Satir_Guncelle when its a_reftip is "A". Last they call T_TOPLAM_HESAPLA and belge_toplam.
' SW is raised before each programmatic grid write or row recalculation and lowered after it.
' paket_stok builds every insert and update for one package into a single transaction batch and
' sends it with one SQL_KOS call.
Imports System.Data.SqlClient
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.TTAR
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid

Partial Public Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        INFO_GORSER(KUL.tper & "stkcmas", "H", Val(FTUR.Tag), Val(K_ID.Text))
    End Sub

    Private Sub TextBox9_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.LostFocus
        ' Every apostrophe becomes a backtick when the field is left, so the stored text never
        ' holds a single quote.
        TextBox9.Text = TextBox9.Text.Replace("'", "`")
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        eyaz.eyazdll4.YARDIM_CAGIR("SIRS.html")
    End Sub


    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim SQL As String
        Dim TABLO As New DataTable
        ' An empty V_SQL does nothing. Otherwise its text is run as the query whose table becomes
        ' the data of report r_sidokum.frx, shown in an FR_Goster child of the main MDI form.
        If V_SQL.Text = "" Then Exit Sub
        SQL = V_SQL.Text
        TABLO = eyaz.eyazdll4.SQL_TABLO(SQL, "VERI", True, True, True)
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = "r_sidokum.frx"
        FR.R_VERI = TABLO
        FR.R_SQL = ""
        FR.MdiParent = genel.F_ANA
        FR.Show()
        eyaz.eyazdll4.FARE(Me, 0)
        TextBox1.Focus()

    End Sub

    Private Sub B_KDVT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KDVT1.Click
        GBKDVT.Visible = False
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' The panel is 285 by 107. Its left edge is Panel7.Width − 295, so its right edge sits 10
        ' pixels inside Panel7, and its top is Panel7.Height − 127, so its bottom sits 20 pixels
        ' above Panel7's bottom.
        GBKDVT.Size = New Size(285, 107)
        GBKDVT.Location = New Point(Panel7.Width - 295, Panel7.Height - 127)
        GBKDVT.Visible = True
        KDVT_OR.Focus()
        GBKDVT.BringToFront()
        ' The VAT share and rounding fields follow Button7: they are read-only exactly when
        ' Button7 is disabled.
        If Button7.Enabled = False Then
            KDVT_OR.ReadOnly = True
            KDVT_YUV.ReadOnly = True
        Else
            KDVT_OR.ReadOnly = False
            KDVT_YUV.ReadOnly = False
        End If
    End Sub

    Private Sub KDVT_OR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KDVT_OR.TextChanged

    End Sub

    Private Sub KDVT_OR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles KDVT_OR.KeyPress
        ' Enter is swallowed and focus moves to B_KDVT1, so the LostFocus handler below
        ' recalculates the totals. Other keys pass only if filtre_s accepts them.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            B_KDVT1.Focus()
        End If
        If filtre_s(KDVT_OR, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub KDVT_OR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles KDVT_OR.LostFocus
        ' The VAT share percentage takes effect only when the field is left, because the totals
        ' are recomputed here and not on each keystroke.
        T_TOPLAM_HESAPLA()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' The detail form gets this document's id, type text, type code and date. K_GC is fixed to
        ' "C" and the form is modal.
        Dim F_B_Giris As New FATURA_DETBIL
        F_B_Giris.K_ID.Text = K_ID.Text
        F_B_Giris.FTUR.Text = FTUR.Text
        F_B_Giris.FTUR.Tag = FTUR.Tag
        F_B_Giris.K_TAR.Text = TextBox5.Text
        F_B_Giris.K_GC.Text = "C"
        F_B_Giris.ShowDialog()
        TextBox9.Focus()
    End Sub

    Private Sub TextBox20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox20.KeyDown
        Dim I As Integer = 0
        Dim fttu As Double = 0
        Dim fktu As Double = 0
        Dim fiktu As Double = 0
        Dim vti As Double = 0
        Dim sy As Double = 0
        Dim EB As Double = 0
        ' V_SIL cleans the text before Val. Empty or unparsable input gives 0, which leads to the
        ' removal prompt below.
        EB = Val(V_SIL(TextBox20.Text))
        Select Case e.KeyCode
            ' F5 treats EB as an amount and turns it into one percentage for the whole document.
            ' F6 further down uses EB directly as the percentage.
            Case Is = Keys.F5
                ' A zero amount asks whether to remove the general discount. On yes, a_gsisko is
                ' zeroed and recalculated on every row with a stock code. The handler exits either
                ' way.
                If EB = 0 Then
                    If MKUTU("Genel İskontoyu Kaldıralım mı ? ", "HE", "Uyarı") = XL_Evet Then
                        For I = 0 To XGrid1.Rows.Count - 1
                            If NULA(XGrid1, I, "skod") <> "" Then
                                SW = True
                                XGrid1.GridView1.SetRowCellValue(I, "a_gsisko", 0)
                                SW = False
                                SW = True
                                T_kalem_duzelt(I, NULA(XGrid1, I, "skod"))
                                If XGrid1.X_NULA(I, "a_reftip") = "A" Then Tali_Satir_Guncelle(I)
                                SW = False
                            End If
                        Next
                        T_TOPLAM_HESAPLA()
                        belge_toplam()
                    End If
                    Exit Sub
                End If

                ' First pass: each row is recalculated as VAT-inclusive ("D") for types 40 and 94
                ' and as "H" otherwise, and its gross, VAT and discount are summed. The sums
                ' include whatever a_gsisko the rows held before.
                For I = 0 To XGrid1.Rows.Count - 1
                    SW = True
                    If Val(FTUR.Tag) = 40 Or Val(FTUR.Tag) = 94 Then
                        T_KALEM_HESAPLA(I, "D", "")
                    Else
                        T_KALEM_HESAPLA(I, "H", "")
                    End If
                    SW = False
                    fttu = fttu + NULD(XGrid1, I, "stutar")
                    fktu = fktu + NULD(XGrid1, I, "tut_kdv")
                    fiktu = fiktu + NULD(XGrid1, I, "tut_isk")
                Next
                For I = 0 To XGrid1.Rows.Count - 1
                    ' When the summed gross is not above zero, no row is changed and the same
                    ' value is left in every row.
                    If fttu > 0 Then
                        If e.Shift = False Then
                            ' The percentage is amount × 100 / (gross + VAT − discount), and with
                            ' Shift held VAT is left out. For example, 50 off a gross of 1000 with
                            ' 200 VAT gives 50 × 100 / 1200 ≈ 4.17%, and with Shift it gives 50 ×
                            ' 100 / 1000 = 5%.
                            vti = EB * 100 / (fttu + fktu - fiktu)
                        Else
                            vti = EB * 100 / (fttu - fiktu)
                        End If
                        ' A zero percentage jumps to Kar and leaves the row's a_gsisko untouched.
                        ' Any other value is written to every row, including rows without a stock
                        ' code.
                        If vti = 0 Then GoTo Kar
                        sy = vti
                        SW = True
                        XGrid1.GridView1.SetRowCellValue(I, "a_gsisko", sy)
                        SW = False
Kar:
                    End If
                Next
                ' The field is cleared before the second pass and only reformatted afterwards, so
                ' it always ends up showing a formatted zero.
                TextBox20.Text = 0
                ' Second pass: only rows with a stock code are rebuilt from the new a_gsisko. Rows
                ' whose a_reftip is "A" also update their dependent lines.
                For I = 0 To XGrid1.Rows.Count - 1
                    If NULA(XGrid1, I, "skod") <> "" Then
                        SW = True
                        '        BİRİM FİYAT
                        T_kalem_duzelt(I, NULA(XGrid1, I, "skod"))
                        If XGrid1.X_NULA(I, "a_reftip") = "A" Then Tali_Satir_Guncelle(I)
                        SW = False
                    End If
                Next
                T_TOPLAM_HESAPLA()
                TextBox20.Text = Format(Val(TextBox20.Text), "##,##0.#0######")
                belge_toplam()
                TextBox20.Focus()
            Case Is = Keys.F6
                ' F6 writes the value as the percentage on every row, coded or not. A zero value
                ' instead offers the same removal as F5.
                If EB <> 0 Then
                    sy = EB
                    For I = 0 To XGrid1.Rows.Count - 1
                        SW = True
                        XGrid1.GridView1.SetRowCellValue(I, "a_gsisko", sy)
                        SW = False
                    Next
                    TextBox20.Text = 0
                    For I = 0 To XGrid1.Rows.Count - 1
                        If NULA(XGrid1, I, "skod") <> "" Then
                            SW = True
                            '        BİRİM FİYAT
                            T_kalem_duzelt(I, NULA(XGrid1, I, "skod"))
                            If XGrid1.X_NULA(I, "a_reftip") = "A" Then Tali_Satir_Guncelle(I)
                            SW = False
                        End If
                    Next
                    T_TOPLAM_HESAPLA()

                    TextBox20.Text = Format(Val(TextBox20.Text), "##,##0.#0######")
                    belge_toplam()
                    TextBox20.Focus()
                Else
                    If MKUTU("Genel İskontoyu Kaldıralım mı ? ", "HE", "Uyarı") = XL_Evet Then
                        For I = 0 To XGrid1.Rows.Count - 1
                            If NULA(XGrid1, I, "skod") <> "" Then
                                SW = True
                                XGrid1.GridView1.SetRowCellValue(I, "a_gsisko", 0)
                                SW = False
                                SW = True
                                T_kalem_duzelt(I, NULA(XGrid1, I, "skod"))
                                If XGrid1.X_NULA(I, "a_reftip") = "A" Then Tali_Satir_Guncelle(I)
                                SW = False
                            End If
                        Next
                        T_TOPLAM_HESAPLA()
                        belge_toplam()
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' The package line is identified by sira. With gridKullanma its stock, currency, rate, VAT,
    ''' discount and price come from the stored stkcdet line of this document. Otherwise they come
    ''' from the selected grid row.
    ''' </summary>
    Public Sub paket_stok(sira As Long, Optional gridKullanma As Boolean = False)
        Dim SQLCMD As String
        Dim TABLO As New DataTable
        Dim I As Integer = 0

        Dim stok_id As String
        Dim dovtur As String
        Dim dovkur As String
        Dim kdv As String
        Dim isk As String
        Dim stk_fiyat As String
        If gridKullanma = True Then
            SQLCMD = " SELECT a_stok_id, a_did,a_dkur,a_kdv,a_isk,a_brmfiy from " + KUL.tper + "stkcdet where a_tur=" + Val(FTUR.Tag).ToString
            SQLCMD = SQLCMD + " and a_id=" + Val(K_ID.Text).ToString + " and a_sira=" + sira.ToString

            TABLO = SQL_TABLO_2005(SQLCMD)
            ' A stored line with this sequence must exist, because Rows(0) is read without a count
            ' check.
            stok_id = TABLO.Rows(0).Item(0).ToString
            dovtur = TABLO.Rows(0).Item(1).ToString
            dovkur = TABLO.Rows(0).Item(2).ToString
            kdv = TABLO.Rows(0).Item(3).ToString
            isk = TABLO.Rows(0).Item(4).ToString
            stk_fiyat = TABLO.Rows(0).Item(5).ToString

            TABLO = New DataTable
        Else
            stok_id = XGrid1.X_NULA(XGrid1.Sec_Sat, "sid")
            dovtur = XGrid1.X_NULA(XGrid1.Sec_Sat, "sdovtur")
            dovkur = XGrid1.X_NULA(XGrid1.Sec_Sat, "sdovkur")
            kdv = XGrid1.X_NULA(XGrid1.Sec_Sat, "skdvo")
            isk = XGrid1.X_NULA(XGrid1.Sec_Sat, "sisko")
            stk_fiyat = XGrid1.X_NULA(XGrid1.Sec_Sat, "sfiyat")

        End If

        ' Components are the uagacdet rows of the uagacmas headers whose a_cari_id is the
        ' package's stock id and whose a_pakettur is 0. Each row brings its name and unit from the
        ' stok table.
        SQLCMD = " select UD.a_stok_id,UD.a_mik,UD.a_brmfiy,(select x.a_adi from " & KUL.tfrm & "stok as x where x.a_id=UD.a_stok_id ) as sadi, "
        SQLCMD = SQLCMD + " (select x.a_birim from " & KUL.tfrm & "stok as x where x.a_id=UD.a_stok_id ) as sbrm "
        SQLCMD = SQLCMD + " from " & KUL.tper & "uagacmas UM INNER JOIN " & KUL.tper & "uagacdet UD on UM.a_id=UD.a_id and UM.a_tur=UD.a_tur"
        SQLCMD = SQLCMD + " where UM.a_cari_id=" + stok_id + " AND UM.a_pakettur=0 "

        TABLO = SQL_TABLO_2005(SQLCMD)
        SQLCMD = String.Empty
        Dim EKlenecekStok_QRY As String = String.Empty

        ' One SELECT per component is chained with UNION ALL. The {0} and {1} placeholders are
        ' filled by String.Format at the end, which is why braces in names and units are doubled
        ' along with the quotes.
        For I = 0 To TABLO.Rows.Count - 1
            SQLCMD = SQLCMD + vbNewLine + " Select "
            SQLCMD = SQLCMD + " {0} as a_tur,"
            SQLCMD = SQLCMD + " {1} as a_id,"
            ' Component rows are numbered @ilktali, @ilktali+1, and so on, in query order.
            SQLCMD = SQLCMD + " (@ilktali +" + I.ToString + ") as a_sira,"
            SQLCMD = SQLCMD + " N'" + TR2UK(TextBox5.Text).Replace("'", "''") + "' as a_tarih,"
            SQLCMD = SQLCMD + " " & Val(TextBox19.Tag) & " as a_cari_id,"
            SQLCMD = SQLCMD + " " & TABLO.Rows(I).Item("a_stok_id") & " as a_stok_id,"
            SQLCMD = SQLCMD + " " & Val(TextBox12.Tag) & " as a_ambar_id,"
            SQLCMD = SQLCMD + " " + TABLO.Rows(I).Item("a_mik").ToString + " as a_mik,"
            SQLCMD = SQLCMD + " " & TABLO.Rows(I).Item("a_brmfiy") & " as a_brmfiy,"
            SQLCMD = SQLCMD + " " + kdv.ToString + " as a_kdv,"
            SQLCMD = SQLCMD + " N'" & TABLO.Rows(I).Item("sadi").ToString.Replace("'", "''").Replace("{", "{{").Replace("}", "}}") & "' as a_ack,"
            SQLCMD = SQLCMD + " " & 0 & " as a_otv,"
            SQLCMD = SQLCMD + " " & 0 & " as a_otvtut,"
            SQLCMD = SQLCMD + " " & 0 & " as a_oivy,"
            SQLCMD = SQLCMD + " " & 0 & " as a_oivt,"
            SQLCMD = SQLCMD + " 0 as a_bloke,"
            SQLCMD = SQLCMD + " 0 as a_kesin,"
            SQLCMD = SQLCMD + " {0} as a_fattur,"
            SQLCMD = SQLCMD + " {1} as a_fatid,"
            SQLCMD = SQLCMD + " " & 1 & " as a_sbrmcrp,"
            SQLCMD = SQLCMD + " '" & TABLO.Rows(I).Item("sbrm").ToString.Replace("'", "''").Replace("{", "{{").Replace("}", "}}") & "' as a_sbrm,"
            SQLCMD = SQLCMD + " " & 0 & " as a_indirim,"
            SQLCMD = SQLCMD + " 0 as a_gsisko,"
            SQLCMD = SQLCMD + " " + dovtur + " as a_did,"
            SQLCMD = SQLCMD + " " + dovkur + " as a_dkur, "
            SQLCMD = SQLCMD + " " + sira.ToString + " as a_refsira,"
            SQLCMD = SQLCMD + "  'SPK' as a_reftur, "
            SQLCMD = SQLCMD + " " + isk + " as a_isk,"
            SQLCMD = SQLCMD + " 0 as a_isk1,"
            SQLCMD = SQLCMD + " 0 as a_isk2,"
            SQLCMD = SQLCMD + " 0 as a_isk3,"
            SQLCMD = SQLCMD + " 0 as a_isk4,"
            SQLCMD = SQLCMD + " 0 as a_isk5 " + vbNewLine + " UNION ALL"
            ' @ilktali grows by Math.Min(I, 1), which is 0 for the first component and 1 after it.
            ' So the KalemDegerGuncelle calls hit the same sequences that were inserted. For
            ' example, with a start of 6 and three components, rows 6, 7 and 8 are inserted and
            ' then updated.
            EKlenecekStok_QRY = EKlenecekStok_QRY + " SET @ilktali = (@ilktali+" + Math.Min(I, 1).ToString + ") "
            EKlenecekStok_QRY = EKlenecekStok_QRY + " EXEC KalemDegerGuncelle @TFRM='" & KUL.tfrm & "', @BTUR={0},@BID={1},@BSIRA=@ilktali " + vbNewLine

            ' The batch is assembled and sent only at the last component, so a package with no
            ' components sends nothing.
            If I = TABLO.Rows.Count - 1 Then
                Dim HEADER_QRY As String = " BEGIN TRAN " & vbNewLine
                ' The first component's sequence is one above the highest a_sira among lines whose
                ' a_fattur and a_fatid match this document.
                HEADER_QRY = HEADER_QRY + " DECLARE @ilktali INT SET @ilktali = " _
                    + "(Select max(x.a_sira) from " + KUL.tper + "stkcdet x where x.a_fattur={0} and x.a_fatid={1})+1"

                HEADER_QRY = HEADER_QRY + " INSERT INTO " + KUL.tper + "stkcdet (a_tur,a_id,a_sira,a_tarih,a_cari_id,a_stok_id,a_ambar_id,a_mik,a_brmfiy,a_kdv,a_ack, "
                HEADER_QRY = HEADER_QRY + " a_otv,a_otvtut,a_oivy,a_oivt,a_bloke,a_kesin,a_fattur,a_fatid,a_sbrmcrp,a_sbrm,a_indirim,a_gsisko,a_did,a_dkur,a_refsira,a_reftur,a_isk, "
                HEADER_QRY = HEADER_QRY + " a_isk1,a_isk2,a_isk3,a_isk4,a_isk5 ) "
                ' Removing the last 9 characters drops the trailing "UNION ALL" so the INSERT ...
                ' SELECT ends after the last component.
                SQLCMD = HEADER_QRY + SQLCMD.Substring(0, SQLCMD.Length - 9) + EKlenecekStok_QRY
                ' The package line's a_reftur is cleared before its price is recalculated and is
                ' set back to 'SPK' before the second recalculation.
                SQLCMD = SQLCMD + vbNewLine + " UPDATE " + KUL.tper + "stkcdet" & " SET a_reftur=null where a_tur={0} and a_id={1} and a_sira={2} " + vbNewLine

                ' @PKTBFIY is the sum of (a_tutar + a_isktut − a_kdvtut) over the lines whose
                ' a_refsira is the package's sequence, divided by the package quantity. For
                ' example, 300 over a quantity of 3 gives 100.
                SQLCMD = SQLCMD + " DECLARE @PKTBFIY FLOAT SET @PKTBFIY = (select (select SUM(x.a_tutar+ x.a_isktut - x.a_kdvtut) "
                SQLCMD = SQLCMD + " from " + KUL.tper + "stkcdet x where x.a_tur=cd.a_tur and x.a_id=cd.a_id and x.a_refsira=cd.a_sira ) / a_mik as BFYT "
                SQLCMD = SQLCMD + " from " + KUL.tper + "stkcdet" + " cd where a_tur={0} and a_id={1} and a_sira={2})" + vbNewLine

                '/////////////PAKET////////////////
                SQLCMD = SQLCMD + " EXEC KalemDegerGuncelle @TFRM='" & KUL.tfrm & "', @BTUR={0},@BID={1},@BSIRA={2},@a_brmfiy=@PKTBFIY"
                SQLCMD = SQLCMD + vbNewLine + " UPDATE " + KUL.tper + "stkcdet" & " SET a_reftur='SPK' where a_tur={0} and a_id={1} and a_sira={2} "
                ' The package line is then recalculated again, this time with the stock price read
                ' at the start.
                SQLCMD = SQLCMD + " EXEC KalemDegerGuncelle @TFRM='" & KUL.tfrm & "', @BTUR={0},@BID={1},@BSIRA={2},@a_brmfiy=" + stk_fiyat
                SQLCMD = SQLCMD + " COMMIT TRAN"

                ' {0} becomes the document type, {1} the document id and {2} the package sequence
                ' everywhere in the batch, which then runs in one transaction.
                SQLCMD = String.Format(SQLCMD, Val(FTUR.Tag), Val(K_ID.Text), sira)
                SQL_KOS(SQLCMD)
            End If
        Next
    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        ' Lot entry is refused for an unsaved new record, when the approve button shows the
        ' cancel-approval text, or when the selected row has no stock id.
        If KKON.Text = X_YENI_KAYIT Then Exit Sub
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then Exit Sub
        If NULN(XGrid1, XGrid1.Sec_Sat, "sid") = 0 Then Exit Sub
        Dim F_Lot_Giris As New STOK_LOT_CIK
        F_Lot_Giris.WindowState = FormWindowState.Normal
        F_Lot_Giris.StartPosition = FormStartPosition.CenterScreen
        ' The modal lot form receives the row's warehouse, this document's type, id and line
        ' sequence, and the row's stock id, code, name and base quantity.
        F_Lot_Giris.L_Depo.Text = XGrid1.X_NULA(XGrid1.Sec_Sat, "a_ambar_adi")
        F_Lot_Giris.LOT_Depo_Cik = XGrid1.X_NULN(XGrid1.Sec_Sat, "a_ambar_id")
        F_Lot_Giris.LOT_Fis_Tur = Val(FTUR.Tag)
        F_Lot_Giris.LOT_Fis_Id = Val(K_ID.Text)
        F_Lot_Giris.LOT_Fis_Sira = XGrid1.X_NULN(XGrid1.Sec_Sat, "sira")
        F_Lot_Giris.LOT_Stok_Id = XGrid1.X_NULN(XGrid1.Sec_Sat, "sid")
        F_Lot_Giris.LOT_Stok_Kodu = XGrid1.X_NULA(XGrid1.Sec_Sat, "skod")
        F_Lot_Giris.LOT_Stok_Adi = XGrid1.X_NULA(XGrid1.Sec_Sat, "sadi")
        F_Lot_Giris.LOT_Stok_Miktar = XGrid1.X_NULD(XGrid1.Sec_Sat, "smik")
        F_Lot_Giris.DGV2.Focus()
        F_Lot_Giris.ShowDialog()
        XGrid1.Focus()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click

        ' Orders can be linked only to types 41, 96 and 40, and only for users with rights to
        ' MenuItem12. The order panel is then stretched across the top of Panel6 with a read-only
        ' DGV2, and SIP_BUL fills it.
        If Val(FTUR.Tag) = 41 Or Val(FTUR.Tag) = 96 Or Val(FTUR.Tag) = 40 Then
            If Menuye_Yetkili_mi("MenuItem12", Val(KUL.KOD)) = False Then
                MKUTU("Alınan Siparişlere Yetkiniz Bulunmamaktadır", "T", "Uyarı")
                Exit Sub
            End If
            GroupBox4.Location = New Point(0, 0)
            GroupBox4.Size = New Size(Panel6.Width, 163)
            GroupBox4.BringToFront()
            GroupBox4.Visible = True
            DGV2.ReadOnly = True
            DGV2.Focus()
            SIP_BUL()
        Else
            MKUTU("Ön Satış , Toptan Satış veya Perakende Satış  İrsaliyesine Sipariş Bağlanabilir.", "T", "Uyarı")
        End If


    End Sub
End Class
