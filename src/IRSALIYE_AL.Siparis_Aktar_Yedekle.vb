' Moves selected order lines into this receiving waybill and backs up an approved waybill to a
' second database, along with several small grid, menu and keyboard handlers. In the order
' transfer, rows picked in DGV2 are optionally re-read from the order table, written into a new or
' reused XGrid1 row, and then tied back to the order through a sipbag link row and a higher closed
' quantity. The backup copies records in a fixed order: the branch, then the depot, the customer,
' each stock card, and finally the document itself. Each copier hands its new id to the later
' steps, and the stock ids are handed over through the grid's sidnew column. The unit combo and
' the menu items work on XGrid1's current or selected row.
Imports eyaz
Imports eyaz.eyazdll4
Imports eyaz.X_Siparis
Partial Public Class IRSALIYE_AL
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Handles only rows that are selected in DGV2, whose ckod equals the customer code in
    ''' TextBox19, whose kalan is above zero and whose skod ST_KART.BUL can find. Any other row is
    ''' skipped without a message.
    ''' </summary>
    Private Sub Button21_Click(sender As System.Object, e As System.EventArgs) Handles Button21.Click
        Dim tur As Long
        Dim s_siira As Integer

        Dim S As String = ""
        Dim ktur As Double
        Dim kf As X_Fiyat_Bilgi
        kf = New X_Fiyat_Bilgi
        ' When the save button shows the cancel-approval caption, the document is already
        ' approved, so no order lines may be added to it.
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then

            SORU("Uyarı", "Onaylanmış Bir Belgeye Sipariş Aktarılamaz.", "T")
            Button21.Focus()
            Return
        End If


        ' A new document is saved first so that K_ID holds the document id written into sipbag
        ' later. If EVRAK_EKLE fails, nothing is transferred.
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then
                Exit Sub
            End If
        End If

        ' GroupBox3 stays hidden while the loop runs and is shown again at the end. A return from
        ' inside the loop leaves it hidden.
        GroupBox3.Visible = False
        For tur = 0 To DGV2.Rows.Count - 1
            If DGV2.Rows(tur).Selected = True Then
                If NULA(DGV2, tur, "ckod") = TextBox19.Text Then
                    If NULD(DGV2, tur, "kalan") > 0 Then
                        If ST_KART.BUL(NULA(DGV2, tur, "skod")) Then

                            ' When KURGUNCEL is 1, KurGuncelle is given the order type, id, line
                            ' and the document date converted by TTAR.TR2UK. A result of -1 ends
                            ' the whole handler, and rows already transferred stay as they are. A
                            ' result of 0 makes the query below read the order's highest a_sira
                            ' instead of the original line.
                            If NULN(DGV2, tur, "KURGUNCEL") = 1 Then
                                Dim satur As String = NULA(DGV2, tur, "a_tur")
                                Dim sid As String = NULA(DGV2, tur, "a_id")
                                Dim ssira As String = NULA(DGV2, tur, "a_sira")
                                Dim sno As Integer = KurGuncelle(satur, sid, TTAR.TR2UK(TextBox5.Text), ssira)
                                If sno = -1 Then Exit Sub
                                If sno = 0 Then ssira = " (select MAX(a_sira) from " & KUL.tper & "sipdet where a_tur=" & satur & " and a_id=" & sid & " )"

                                ' Exactly one matching line must come back. Its price, rate,
                                ' amount and line number then overwrite the DGV2 row, kapanan is
                                ' reset to 0 and kalan is set to the full a_mik. The full quantity
                                ' is therefore transferred, and the refreshed a_sira is the one
                                ' later written to sipbag.
                                Dim ss As String = "select a_brmfiy,a_dkur,a_kdvtut,a_tutar,a_dtut,a_isktut,a_gsiskt,a_sbrmfiy,a_mik,a_sira,a_sbrmfiy from " & KUL.tper & "sipdet "
                                ss = ss & " where a_tur=" & satur & " and a_id=" & sid & " and a_sira=" & ssira


                                Dim dt As DataTable
                                dt = SQL_TABLO(ss)
                                If dt.Rows.Count = 1 Then
                                    DGV2.Rows(tur).Cells("a_brmfiy").Value = dt.Rows(0).Item("a_brmfiy")
                                    DGV2.Rows(tur).Cells("a_sira").Value = dt.Rows(0).Item("a_sira")
                                    DGV2.Rows(tur).Cells("a_sirano").Value = dt.Rows(0).Item("a_sira")
                                    DGV2.Rows(tur).Cells("miktar").Value = dt.Rows(0).Item("a_mik")
                                    DGV2.Rows(tur).Cells("kapanan").Value = 0
                                    DGV2.Rows(tur).Cells("kalan").Value = dt.Rows(0).Item("a_mik")
                                    DGV2.Rows(tur).Cells("a_dkur").Value = dt.Rows(0).Item("a_dkur")
                                    DGV2.Rows(tur).Cells("a_tutar").Value = dt.Rows(0).Item("a_tutar")
                                    DGV2.Rows(tur).Cells("a_sbrmfiy").Value = dt.Rows(0).Item("a_sbrmfiy")


                                End If
                            End If
                            ' A new grid row is added only when the last row already has a stock
                            ' name. Otherwise the empty last row is reused, so s_siira always
                            ' points at the last row.
                            If XGrid1.X_NULA(XGrid1.RowCount - 1, "sadi") <> "" Then
                                XGrid1.GridView1.AddNewRow()

                            End If
                            s_siira = XGrid1.RowCount - 1


                            ' SW is set True around T_kalem_ekle and again around the block of
                            ' cell writes, and it is cleared after each.
                            SW = True
                            T_kalem_ekle(s_siira, ST_KART.SKART.S01_kod, NULD(DGV2, tur, "kalan"))
                            SW = False
                            SW = True


                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "sirano", s_siira)
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "sid", ST_KART.SKART.S00_id)
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "skod", ST_KART.SKART.S01_kod)
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "sadi", ST_KART.SKART.S02_adi)
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "smik", NULD(DGV2, tur, "kalan"))
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "sbrm", ST_KART.SKART.S03_birim)
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "sfiyat", NULD(DGV2, tur, "a_brmfiy"))

                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "skdvo", NULD(DGV2, tur, "a_kdv"))
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "sisko", NULD(DGV2, tur, "a_isk"))
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "sisko1", NULD(DGV2, tur, "a_isk1"))
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "sisko2", NULD(DGV2, tur, "a_isk2"))
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "sisko3", NULD(DGV2, tur, "a_isk3"))
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "sisko4", NULD(DGV2, tur, "a_isk4"))
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "sisko5", NULD(DGV2, tur, "a_isk5"))
                            ' The line amount here is only unit price times remaining quantity,
                            ' for example 12.5 × 4 = 50. Discounts and VAT are not applied at this
                            ' point.
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "stutar", NULD(DGV2, tur, "a_brmfiy") * NULD(DGV2, tur, "kalan"))
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "sabirim", NULA(DGV2, tur, "a_sbrm"))
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "sbrmcarp", NULD(DGV2, tur, "a_sbrmcrp"))
                            ' The quantity in the alternate unit is the remaining quantity divided
                            ' by the unit multiplier, for example 24 / 12 = 2 boxes.
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "sbrmmik", NULD(DGV2, tur, "kalan") / NULD(DGV2, tur, "a_sbrmcrp"))
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "sbrmfiy", NULD(DGV2, tur, "a_sbrmfiy"))
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "a_ambar_id", NULD(DGV2, tur, "a_ambar_id"))
                            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "a_ambar_adi", NULA(DGV2, tur, "a_ambar_adi"))
                            SW = False

                            ' For stock whose a_reftip is "A", Siparis_Detay_Ekle receives the
                            ' order keys, the new grid line's sira, the document type and id,
                            ' TextBox7 and TextBox8, the customer, the depot and the branch.
                            If ST_KART.SKART.S43_a_reftip = "A" Then
                                'tali ürün stoğu
                                Siparis_Detay_Ekle(NULN(DGV2, tur, "a_tur"), NULN(DGV2, tur, "a_id"), NULN(DGV2, tur, "a_sira"), NULN(XGrid1, s_siira, "sira"), Val(FTUR.Tag), Val(K_ID.Text), TextBox7.Text, TextBox8.Text, Val(TextBox19.Tag), Val(TextBox12.Tag), Val(CB_IS_SUBE.SelectedValue))

                            End If
                            ' For every document type other than 69, the transfer is recorded in
                            ' three steps. A sipbag row links order type, id and line to document
                            ' type, id and grid sira. The order line's a_kapamik grows by the
                            ' transferred quantity, for example 10 + 5 = 15. The grid line's
                            ' a_sipdur is set to "1". For type 69 none of this happens.
                            ktur = Val(FTUR.Tag)
                            If ktur <> 69 Then
                                S = ""
                                S = "INSERT INTO " & KUL.tper & "sipbag (a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira)"
                                S = S & " VALUES "
                                S = S & " ( "
                                S = S & " " & NULN(DGV2, tur, "a_tur") & ", "
                                S = S & " " & NULN(DGV2, tur, "a_id") & ", "
                                S = S & " " & NULN(DGV2, tur, "a_sira") & ", "

                                S = S & " " & Val(FTUR.Tag) & ", "

                                S = S & " " & Val(K_ID.Text) & ", "
                                S = S & " " & NULN(XGrid1, s_siira, "sira") & " "
                                S = S & " ) "
                                SQL_KOS(S)


                                S = ""
                                S = "Update " & KUL.tper & "sipdet"
                                S = S & " SET a_kapamik = a_kapamik + " & NULD(DGV2, tur, "kalan") & ""
                                S = S & " WHERE (a_tur = " & NULN(DGV2, tur, "a_tur") & ") AND (a_id = " & NULN(DGV2, tur, "a_id") & ") AND (a_sira = " & NULN(DGV2, tur, "a_sira") & ")"
                                SQL_KOS(S)

                                CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(s_siira, "a_sipdur", "1")
                            End If
                        End If
                    End If
                End If
            End If
        Next

        XGrid1.Focus()
        GroupBox3.Visible = True
        SIP_BUL()
    End Sub

    Private Sub MenuItem9_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem9.Click
        XGrid1.GridView1.SelectAll()

    End Sub

    ''' <summary>
    ''' Rows are unselected one at a time, using each index from 0 up to the row count as the row
    ''' position.
    ''' </summary>
    Private Sub MenuItem10_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem10.Click
        Dim i As Integer = 0

        For i = 0 To XGrid1.Rows.Count - 1

            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).UnselectRow(i)
        Next

    End Sub

    ''' <summary>
    ''' The menu items forward to the matching buttons through PerformClick, so the menu and the
    ''' button share one code path.
    ''' </summary>
    Private Sub MenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem1.Click
        Call Button13.PerformClick()
    End Sub

    Private Sub MenuItem15_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem15.Click
        Call Button16.PerformClick()
    End Sub

    Private Sub MenuItem7_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem7.Click
        Call Button20.PerformClick()
    End Sub

    Private Sub MenuItem5_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem5.Click
        Call Button17.PerformClick()
    End Sub

    ''' <summary>
    ''' The backup runs only when parameter "024" is nonzero, a backup connection is set in
    ''' KUL.Y_SQL and Button7 is disabled. Each check that fails shows a warning and stops.
    ''' </summary>
    Private Sub MenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem2.Click
        Dim depo_id As Long = 0
        Dim cid As Long = 0
        Dim sid As Long = 0
        Dim sube_id As Long = 0
        Dim f As Integer = 0
        If Val(Parametre(-1, "024")) = 0 Then
            SORU("Uyarı", "Alış Satış İrsaliyeleri Yedekleme izni Verilmemiştir. Genel Parametreler.", "T")
            TextBox9.Focus()
            Return
        End If
        If KUL.Y_SQL = "" Then
            SORU("Uyarı", "Bu şirket için yedekleme tanımlaması yapılmamış.", "T")
            TextBox9.Focus()
            Return
        End If
        If Button7.Enabled Then
            SORU("Uyarı", "Onaylanmamış belge yedeklenemez.", "T")
            TextBox9.Focus()
            Return
        End If
        ' The branch is copied only when one is selected. Otherwise sube_id stays 0 and is passed
        ' as 0 to the document copy.
        If Val(CB_IS_SUBE.SelectedValue) <> 0 Then
            Dim sub_yedekle As New transfer.Sube_Kopyala
            With sub_yedekle
                .KB_SQL = B_SQL
                .HB_SQL = KUL.Y_SQL
                .Init()
                .Kopyala_Sube(Val(CB_IS_SUBE.SelectedValue))
                ' Every copier follows the same pattern. When zet_Islem is True, Yeni_ID is used.
                ' When it is False, a zet_Sonuc of 1 is still accepted and Yeni_ID is used. Any
                ' other result shows zet_Bilgi and stops, and records already copied stay in the
                ' target.
                If .zet_Islem = True Then
                    sube_id = .Yeni_ID
                Else
                    If .zet_Sonuc <> 1 Then
                        SORU("Uyarı", Sozlukde_Bul("Depo ", L_LISAN) + vbCrLf + .zet_Bilgi, "T")
                        CB_IS_SUBE.Focus()

                        Return
                    End If
                    sube_id = .Yeni_ID
                End If

            End With
        Else
            sube_id = 0
        End If
        Dim md As New transfer.Depo_Kopyala
        With md
            .KB_SQL = B_SQL
            .HB_SQL = KUL.Y_SQL
            .Init()
            ' The depot id is taken from TextBox12.Tag and the customer id, below, from
            ' TextBox19.Tag.
            .Kopyala_Depo(Val(TextBox12.Tag))
            If .zet_Islem = True Then
                depo_id = .Yeni_ID
            Else
                If .zet_Sonuc <> 1 Then
                    SORU("Uyarı", Sozlukde_Bul("Depo ", L_LISAN) + vbCrLf + .zet_Bilgi, "T")
                    TextBox9.Focus()

                    Return
                End If
                depo_id = .Yeni_ID
            End If

        End With

        Dim cr As New transfer.Cari_Kopyala
        With cr
            .KB_SQL = B_SQL
            .HB_SQL = KUL.Y_SQL
            .Init()
            .Kopyala_Cari(Val(TextBox19.Tag))
            If .zet_Islem = True Then
                cid = .Yeni_ID
            Else
                If .zet_Sonuc <> 1 Then
                    SORU("Uyarı", Sozlukde_Bul("Cari ", L_LISAN) + vbCrLf + .zet_Bilgi, "T")
                    TextBox9.Focus()

                    Return
                End If
                cid = .Yeni_ID
            End If

        End With
        Dim stk As New transfer.Stok_Kopyala
        With stk
            .KB_SQL = B_SQL
            .HB_SQL = KUL.Y_SQL
            .Init()

            ' Each grid row with a nonzero sid has its stock copied, and the target id is written
            ' into sidnew so the document copy can use it. Rows whose sid is 0 are skipped. A
            ' failure stops the loop, and sidnew values already written remain.
            For f = 0 To XGrid1.Rows.Count - 1
                If NULN(XGrid1, f, "sid") <> 0 Then
                    .Kopyala_Stok(NULN(XGrid1, f, "sid"))
                    If .zet_Islem = True Then
                        sid = .Yeni_ID
                        SW = True
                        CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(f, "sidnew", sid)
                        SW = False

                    Else
                        If .zet_Sonuc <> 1 Then
                            SORU("Uyarı", Sozlukde_Bul("Stok ", L_LISAN) + vbCrLf + .zet_Bilgi, "T")
                            TextBox9.Focus()

                            Return
                        End If
                        sid = .Yeni_ID
                        SW = True
                        CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(f, "sidnew", sid)
                        SW = False
                    End If


                End If
            Next

            ' The document copy receives the document type, the id from K_ID.Tag, the new customer
            ' and depot ids, the branch id and the grid's DataTable. The grid must be bound to a
            ' DataTable for this cast to work.
            Dim ssr As New transfer.AIRS_Kopyala
            With ssr
                .KB_SQL = B_SQL
                .HB_SQL = KUL.Y_SQL
                .Init()
                .Kopyala_AIRS(Val(FTUR.Tag), Val(K_ID.Tag), cid, depo_id, CType(XGrid1.DataSource, DataTable), True, sube_id)
                ' Success and failure both end in a message box that carries zet_Bilgi.
                If .zet_Islem = False Then

                    MsgBox("Yedekleme Hatalı." & vbCrLf & .zet_Bilgi)
                Else

                    MsgBox("Yedekleme Başarılı." & vbCrLf & .zet_Bilgi)

                End If
            End With

        End With

    End Sub

    Private Sub KDVT_YUV_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles KDVT_YUV.TextChanged

    End Sub


    Private Sub KDVT_YUV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles KDVT_YUV.KeyPress

        ' filtre_s decides whether the key is accepted. A rejected key is marked handled so it
        ' never reaches the text box.
        If filtre_s(KDVT_YUV, e.KeyChar) = False Then
            e.Handled = True
        End If

    End Sub
    Private Sub KDVT_YUV_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KDVT_YUV.LostFocus
        ' Totals are recalculated when the box loses focus, not on each keystroke.
        T_TOPLAM_HESAPLA()
    End Sub

    Private Sub Label13_Click(sender As System.Object, e As System.EventArgs) Handles Label13.Click
        Button16.PerformClick()

    End Sub

    Private Sub IRSALIYE_AL_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged
        Try
            If GroupBox3.Visible Then
                ' The panel keeps Panel6's width and a fixed height of 163, and only while it is
                ' visible. Any exception during resizing is ignored.
                GroupBox3.Size = New Size(Panel6.Width, 163)
            End If

        Catch ex As Exception

        End Try

    End Sub
    Private Sub Label45_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label45.MouseDown
        ' The context menu opens only on a right click while the grid has a current row. It
        ' appears at the click point relative to Label45.
        If XGrid1.CurrentCell.RowIndex < 0 Then Return

        If e.Button = Windows.Forms.MouseButtons.Right Then


            Dim p As New Point(e.X, e.Y)
            ContextMenu1.Show(Label45, p)

        End If

    End Sub

    Private Sub BIRIMLER_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles BIRIMLER.KeyDown
        ' Left moves editing to sbrmmik on the grid's selected row. Enter or Right, below, moves
        ' to sbrmfiy. Focus errors are ignored.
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
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Right Then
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

    Private Sub BIRIMLER_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles BIRIMLER.SelectedIndexChanged
        ' The combo text holds the unit name in its first 30 characters and the multiplier from
        ' character 30 onward. A blank name, or CSW being set, leaves the row unchanged.
        If Trim(Mid(BIRIMLER.Text, 1, 30)) = "" Then
            Exit Sub

        End If
        If CSW Then Exit Sub
        Dim s As String = ""
        Dim satir As Integer = 0
        Dim kolon As Integer = 0
        Dim k08 As Double = 0
        SW = True
        satir = XGrid1.CurrentCell.RowIndex
        kolon = XGrid1.CurrentCell.ColIndex
        CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(satir, "sabirim", Trim(Mid(BIRIMLER.Text, 1, 30)))
        k08 = XGrid1.X_NULD(satir, "sfiyat")
        ' A multiplier that is zero, negative or not a number makes the unit price equal to sfiyat
        ' and sbrmcarp equal to 1. Otherwise the unit price is sfiyat times the multiplier, for
        ' example 2.5 × 12 = 30 with sbrmcarp 12.
        If Val(Trim(Mid(BIRIMLER.Text, 30, Len(BIRIMLER.Text)))) <= 0 Then


            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(satir, "sbrmfiy", k08)
            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(satir, "sbrmcarp", 1)


        Else


            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(satir, "sbrmfiy", k08 * Val(Trim(Mid(BIRIMLER.Text, 30, Len(BIRIMLER.Text)))))
            CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(satir, "sbrmcarp", Val(Trim(Mid(BIRIMLER.Text, 30, Len(BIRIMLER.Text)))))
        End If
        s = XGrid1.X_NULA(satir, "skod")

        ' The recalculation runs only for rows that carry a stock id. The line is recalculated
        ' first, then the document totals, then T_kalem_duzelt with the row's stock code, and for
        ' a_reftip "A" rows Tali_Satir_Guncelle.
        If XGrid1.X_NULN(satir, "sid") <> 0 Then
            SW = True

            ' Document type 98 passes "D" to T_KALEM_HESAPLA, and every other type passes "H".
            If Val(FTUR.Tag) = 98 Then
                T_KALEM_HESAPLA(satir, "D", "sabirim")
            Else
                T_KALEM_HESAPLA(satir, "H", "sabirim")
            End If

            T_TOPLAM_HESAPLA()
            T_kalem_duzelt(satir, s)

            If XGrid1.X_NULA(satir, "a_reftip") = "A" Then
                'tali ürün stoğu

                Tali_Satir_Guncelle(satir)

            End If
            SW = False
        End If
        SW = False
    End Sub

    Private Sub Button24_Click(sender As System.Object, e As System.EventArgs) Handles Button24.Click
        Dim s As String = ""
        Dim dt, dt2 As New DataTable
        Dim ttip As Long = 0
        Dim gmark As Long = 0
        Dim evr_id, evr_tp As Long
        Dim evr_no As String = ""
        Try


            ' The type and id come from DGV1's current row. Any error here, such as having no
            ' current cell, is reported as no record being selected.
            ttip = Val(Trim(DGV1.Item("a_tur", DGV1.CurrentCell.RowIndex).Value))
            evr_id = Val(Trim(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))
        Catch ex As Exception
            SORU("Uyarı", "Kopyalanmak istenilen kayıt seçilmemiş", "T")
            TextBox1.Focus()
            Return

        End Try
        ' Evrak_Kopyala opens modally for the chosen type and id, and it is centered on the
        ' screen.
        Dim frm As New Evrak_Kopyala
        With frm
            .XTUR = ttip
            .XID = evr_id
            .WindowState = FormWindowState.Normal
            .StartPosition = FormStartPosition.CenterScreen
            .ShowDialog()
        End With
    End Sub

    Private Sub Button19_Click(sender As System.Object, e As System.EventArgs) Handles Button19.Click
        ' Saves DGV2's column layout under the key "DGV2" on this form and then confirms to the
        ' user.
        Tablo_Kolon_Kaydet("DGV2", DGV2, Me)
        SORU("Bilgi", "Tablo Kolon Ayarları Kaydedildi", "T")
        ComboBox5.Focus()
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton2.CheckedChanged

    End Sub

    Private Sub TextBox20_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox20.TextChanged

    End Sub
End Class
