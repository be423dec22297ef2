' Turns the rows selected in a grid into one-unit transfer lines on the current depot transfer
' document, then keeps the surrounding UI in step with the lines grid XDG2. For each selected row,
' Secilenleri_Ekle writes a matched pair of detail rows sharing one sequence number: an outgoing
' 'C'/49 row for the source depot and an incoming 'G'/50 row for the target depot. It adjusts the
' depot stock counts and the document total, then reloads the lines and recomputes the totals.
' Focus and column changes on XDG2 refresh any open stock history forms and show a unit picker
' over the unit cell. The change panel fills its account fields from the linked account of
' whichever depot is chosen.
Imports eyaz.eyazdll4

Partial Public Class DEPO_TRANS
    Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' DGV is the grid the user picked items from, and only rows with Selected = True are added.
   ''' Satir and Kolon are not read here.
   ''' </summary>
   Private Sub Secilenleri_Ekle(ByRef DGV As eyaz.XGrid, Satir As Long, Kolon As Long)
      Dim SorguStr As String = ""
      Dim Sira As Long = 0
      Dim a As Long = 0
      Dim KDV As Double = 0
      Dim CID As Long = 0
      Dim ADEPO_ID As Long = 0
      Dim GDEPO_ID As Long = 0
      Dim Miktar As Double = 0
      Dim TY As New DataTable
      Dim Stok_Fiyat As Double = 0

      ' Detail rows are keyed on K_ID, so an unsaved new document must be saved through EVRAK_EKLE
      ' before any line can be written. If the user declines or the save fails, nothing is added.
      If KKON.Text = X_YENI_KAYIT Then
         If SORU("Dikkat", "Yeni belgeyi kaydetmek istiyormusunuz ? ", "EH") = XL_Evet Then
            If EVRAK_EKLE() = False Then
               TextBox7.Focus()
               Exit Sub
            End If
         Else
            TextBox7.Focus()
            Exit Sub
         End If
      End If
      ' Val returns 0 for non-numeric text, so two depots without numeric values would both read 0
      ' and be stopped by the same-depot check below.
      ADEPO_ID = Val(Trim(CDEPO.SelectedValue.ToString))
      GDEPO_ID = Val(Trim(GDEPO.SelectedValue.ToString))

      ' A transfer needs two different depots, because the outgoing and incoming rows would
      ' otherwise cancel out in the same depot.
      If ADEPO_ID = GDEPO_ID Then
         SORU("Uyarı", "Giriş Deposu ve Çıkış Deposu aynı depo olamaz.", "T")
         CDEPO.Focus()
         Exit Sub
      End If

      For Sat1 = 0 To DGV.Rows.Count - 1
         If DGV.Rows(Sat1).Selected = True Then


            ' One sequence number from max_det_id serves both rows of the pair. This keeps the
            ' outgoing and incoming lines matched by a_sira.
            Sira = max_det_id(ComboBox2.SelectedValue.ToString, K_ID.Text)
            SorguStr = ""
            ' Any existing outgoing row with this key is removed first, so the insert below cannot
            ' leave two rows with the same a_id and a_sira.
            SorguStr = "DELETE "
            SorguStr = SorguStr & " FROM " & KUL.tper & "stkhdet"
            SorguStr = SorguStr & " WHERE a_gc = N'C' and a_tur = 49 and a_id = " & Val(K_ID.Text) & " and a_sira = " & Sira & ""
            If SQL_KOS(SorguStr) Then

            End If
            ST_KART.BUL(NULA(DGV, Sat1, "a_kod"))
            ' The price list index is the combo position minus one, passed as text. For example,
            ' SelectedIndex 3 gives Str(2) = " 2", and Trim turns it into "2". Index 0 gives "-1".
            Stok_Fiyat = FIYAT_BUL_X(Trim(Str(ComboBox4.SelectedIndex - 1)), NULA(DGV, Sat1, "a_kod"), "", TextBox5.Text)

            SorguStr = ""
            SorguStr = "INSERT INTO " & KUL.tper & "stkhdet"
            SorguStr = SorguStr & " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_sbrmmik, a_sbrm, a_sbrmcrp, a_sbrmfiy, a_tarih, a_cari_id, a_stok_id, "
            SorguStr = SorguStr & " a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_sube_id, a_kesin) "
            SorguStr = SorguStr & " Select "
            SorguStr = SorguStr & " 'C' as a_gc,"
            SorguStr = SorguStr & " " & 49 & " as a_tur,"
            SorguStr = SorguStr & " " & Val(K_ID.Text) & " as a_id,"
            SorguStr = SorguStr & " " & 49 & " as a_fattur,"
            SorguStr = SorguStr & " " & Val(K_ID.Text) & " as a_fatid,"
            SorguStr = SorguStr & " " & Sira & " as a_sira,"
            SorguStr = SorguStr & " " & 1 & " as a_sbrmmik, "
            ' Quantity, unit multiplier and base-unit quantity are all fixed at 1, so each
            ' selected row moves exactly one base unit. Line amount and unit price both equal
            ' Stok_Fiyat.
            SorguStr = SorguStr & " '" & Replace(ST_KART.SKART.S03_birim & "", "'", "''") & "' as a_sbrm, "
            SorguStr = SorguStr & " " & 1 & " as a_sbrmcrp, "
            SorguStr = SorguStr & " " & Stok_Fiyat & " as a_sbrmfiy, "
            ' The date is converted by TTAR.TR2UK and embedded as a quoted string, with single
            ' quotes doubled like every text value in this statement.
            SorguStr = SorguStr & " N'" & Replace(TTAR.TR2UK(TextBox5.Text) & "", "'", "''") & "' as a_tarih,"
            SorguStr = SorguStr & " 0 as a_cari_id,"
            SorguStr = SorguStr & " " & ST_KART.SKART.S00_id & " as a_stok_id,"
            SorguStr = SorguStr & " " & ADEPO_ID & " as a_ambar_id,"
            SorguStr = SorguStr & " " & 1 & " as a_mik,"
            SorguStr = SorguStr & " " & Stok_Fiyat & " as a_brmfiy,"
            SorguStr = SorguStr & " 0 as a_kdv,"
            SorguStr = SorguStr & " 0 as a_kdvtut,"
            SorguStr = SorguStr & " " & 0 & " as a_isk,"
            SorguStr = SorguStr & " " & 0 & " as a_isktut,"
            SorguStr = SorguStr & " " & Stok_Fiyat & " as a_tutar,"
            ' The description is read from XDG2 at the same row index Sat1 that was selected in
            ' DGV.
            SorguStr = SorguStr & " N'" & Replace(XDG2.X_NULA(Sat1, "a_ack"), "'", "''") & "' as a_ack,"
            SorguStr = SorguStr & " 0 as a_bloke,"
            ' This uses T-SQL's "alias = expression" form inside the SELECT list, which names the
            ' output column a_sube_id. A branch value of 0 is written as NULL.
            If Val(CB_IS_CSUBE.SelectedValue) <> 0 Then
               SorguStr = SorguStr & " a_sube_id     =   " & Val(CB_IS_CSUBE.SelectedValue) & ","
            Else
               SorguStr = SorguStr & " a_sube_id     = NULL,"
            End If
            SorguStr = SorguStr & " 0 as a_kesin;"
            ' Stock and the document total change only when the insert reports success, so a
            ' failed insert leaves the counts untouched.
            If SQL_KOS(SorguStr, True) Then
               BG.depo_stok_miktar(ADEPO_ID, ST_KART.SKART.S00_id, 1, "C+")
               SorguStr = "Update " & KUL.tper & "stkhmas"
               ' The document total grows by one unit price per selected row, and the discount
               ' total is unchanged. Only the outgoing side updates the master row.
               SorguStr = SorguStr & " SET  a_isktop = a_isktop + " & 0 & ", a_tuttop = a_tuttop + " & Stok_Fiyat & ""
               SorguStr = SorguStr & " WHERE  (a_gc = N'C') AND (a_tur = " & Val(ComboBox2.SelectedValue) & ") AND (a_id = " & Val(K_ID.Text) & ")"
               SQL_KOS(SorguStr)
            End If
            SorguStr = ""
            ' The incoming row mirrors the outgoing one but uses 'G', type 50 and GDEPO_ID, under
            ' the same Sira.
            SorguStr = "DELETE "
            SorguStr = SorguStr & " FROM " & KUL.tper & "stkhdet"
            SorguStr = SorguStr & " WHERE  a_gc = N'G' and a_tur = 50 and a_id = " & Val(K_ID.Text) & "  and a_sira = " & Sira & ""
            If SQL_KOS(SorguStr) Then

            End If
            SorguStr = ""
            SorguStr = "INSERT INTO " & KUL.tper & "stkhdet"
            SorguStr = SorguStr & " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_sbrmmik, a_sbrm, a_sbrmcrp, a_sbrmfiy, a_tarih, a_cari_id, a_stok_id, "
            SorguStr = SorguStr & " a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_sube_id, a_kesin) "
            SorguStr = SorguStr & " Select "
            SorguStr = SorguStr & " 'G' as a_gc,"
            SorguStr = SorguStr & " " & 50 & " as a_tur,"
            SorguStr = SorguStr & " " & Val(K_ID.Text) & " as a_id,"
            SorguStr = SorguStr & " " & 50 & " as a_fattur,"
            SorguStr = SorguStr & " " & Val(K_ID.Text) & " as a_fatid,"
            SorguStr = SorguStr & " " & Sira & " as a_sira,"
            SorguStr = SorguStr & " " & 1 & " as a_sbrmmik, "
            SorguStr = SorguStr & " '" & Replace(ST_KART.SKART.S03_birim & "", "'", "''") & "' as a_sbrm, "
            SorguStr = SorguStr & " " & 1 & " as a_sbrmcrp, "
            SorguStr = SorguStr & " " & Stok_Fiyat & " as a_sbrmfiy, "
            SorguStr = SorguStr & " N'" & Replace(TTAR.TR2UK(TextBox5.Text) & "", "'", "''") & "' as a_tarih,"
            SorguStr = SorguStr & " 0 as a_cari_id,"
            SorguStr = SorguStr & " " & ST_KART.SKART.S00_id & " as a_stok_id,"
            SorguStr = SorguStr & " " & GDEPO_ID & " as a_ambar_id,"
            SorguStr = SorguStr & " " & 1 & " as a_mik,"
            SorguStr = SorguStr & " " & Stok_Fiyat & " as a_brmfiy,"
            SorguStr = SorguStr & " 0 as a_kdv,"
            SorguStr = SorguStr & " 0 as a_kdvtut,"
            SorguStr = SorguStr & " " & 0 & " as a_isk,"
            SorguStr = SorguStr & " " & 0 & " as a_isktut,"
            SorguStr = SorguStr & " " & Stok_Fiyat & " as a_tutar,"
            SorguStr = SorguStr & " N'" & Replace(XDG2.X_NULA(Sat1, "a_ack"), "'", "''") & "' as a_ack,"
            SorguStr = SorguStr & " 0 as a_bloke,"
            ' The incoming row takes its branch from CB_IS_GSUBE, whereas the outgoing row used
            ' CB_IS_CSUBE.
            If Val(CB_IS_GSUBE.SelectedValue) <> 0 Then
               SorguStr = SorguStr & " a_sube_id     =   " & Val(CB_IS_GSUBE.SelectedValue) & ","
            Else
               SorguStr = SorguStr & " a_sube_id     = NULL,"
            End If
            SorguStr = SorguStr & " 0 as a_kesin;"
            If SQL_KOS(SorguStr, True) Then
               ' The target depot count is raised by one unit, matching the "C+" adjustment made
               ' on the source depot.
               BG.depo_stok_miktar(GDEPO_ID, ST_KART.SKART.S00_id, 1, "G+")
            End If

         End If
      Next

      ' After the loop, the lines are reloaded from the database ordered by stock code and the
      ' totals are recomputed, so the grids show what was actually written.
      stok_fisi(Val(ComboBox2.SelectedValue.ToString), Val(K_ID.Text), 0, "skod")

      T_TOPLAM_HESAPLA()

   End Sub

   ''' <summary>
   ''' Runs whenever the focused column of XDG2 changes.
   ''' </summary>
   Private Sub Sati_Sutun_Degisti()
      Dim Birim As String = ""
      Dim str As String = ""
      Dim Tablo As New DataTable
      ' CSW is raised while BIRIMLER.Text is set below. This guard stops that update from
      ' re-entering this method.
      If CSW Then
         Exit Sub
      End If
      ' Open stock history forms are pointed at the focused row's stock and reloaded, with no
      ' account filter (Cari_ID = 0) and type 49.
      If genel.F_STOKSORULAN.Visible Then
         genel.F_STOKSORULAN.Stok_ID = NULN(XDG2, XDG2.X_Secili_Satir, "sid")
         genel.F_STOKSORULAN.Stok_Kodu = NULA(XDG2, XDG2.X_Secili_Satir, "skod")
         genel.F_STOKSORULAN.Lbl_Stok.Text = NULA(XDG2, XDG2.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
         genel.F_STOKSORULAN.Cari_ID = 0
         genel.F_STOKSORULAN.FTUR = 49
         genel.F_STOKSORULAN.Tarih = TextBox5.Text
         genel.F_STOKSORULAN.HareketBulGetir()
      End If
      If genel.F_STOKHRK.Visible Then
         genel.F_STOKHRK.Stok_ID = NULN(XDG2, XDG2.X_Secili_Satir, "sid")
         genel.F_STOKHRK.Lbl_Stok.Text = NULA(XDG2, XDG2.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
         genel.F_STOKHRK.Cari_ID = 0
         genel.F_STOKHRK.FTUR = 49
         genel.F_STOKHRK.Tarih = TextBox5.Text
         genel.F_STOKHRK.Visible = True
         genel.F_STOKHRK.HareketBulGetir()
      End If
      BIRIMLER.Visible = False
      ' If no column is focused, reading its name throws, and the method ends before the unit
      ' picker is touched.
      Try
         Birim = XDG2.GridView1.FocusedColumn.Name
      Catch ex As Exception
         Exit Sub
      End Try
      If Birim = "sabirim" Then
         Dim LOC As New Point
         Dim SC As New Size
         Dim Birimi As String = ""
         Dim BirimC As Double = 1

         ' BIRIMLER is laid over the focused cell. The cell rectangle is relative to the grid, so
         ' the grid's top offset is added to Y.
         Dim r As Rectangle = XDG2.X_Koordinat(XDG2.GridView1.FocusedRowHandle, XDG2.GridView1.FocusedColumn.AbsoluteIndex)

         LOC = New Point(r.X, r.Y)
         SC = New Size(r.Width, r.Height)

         Birimi = XDG2.X_NULA(XDG2.X_Secili_Satir, "sabirim")
         BirimC = XDG2.X_NULD(XDG2.X_Secili_Satir, "sbrmcarp")
         LOC.X = LOC.X + 1
         LOC.Y = LOC.Y + XDG2.Location.Y
         BIRIMLER.Visible = True
         BIRIMLER.Items.Clear()
         str = ""
         ' The stock card holds a base unit plus two alternate units, each with a multiplier. The
         ' base unit is listed with multiplier 1.
         str = "SELECT  a_id, a_birim, a_1birim, a_1brmcar, a_2birim, a_2brmcar"
         str = str & " FROM " & KUL.tfrm & "stok"
         str = str & " WHERE a_id = " & NULN(XDG2, XDG2.CurrentCell.RowIndex, "sid") & " "
         Tablo = SQL_TABLO(str)
         ' Each entry is the unit name padded to 30 characters, then the multiplier, for example a
         ' 12-per-box alternate unit shows as its padded name followed by " 12". The current text
         ' uses the same layout.
         BIRIMLER.Items.Add(Yasla(NULA(Tablo, 0, "a_birim"), 30, "SOL") & " 1")
         BIRIMLER.Items.Add(Yasla(NULA(Tablo, 0, "a_1birim"), 30, "SOL") & " " & NULD(Tablo, 0, "a_1brmcar"))
         BIRIMLER.Items.Add(Yasla(NULA(Tablo, 0, "a_2birim"), 30, "SOL") & " " & NULD(Tablo, 0, "a_2brmcar"))

         BIRIMLER.Location = LOC
         BIRIMLER.Size = SC
         CSW = True
         BIRIMLER.Text = Yasla(Birimi, 30, "SOL") & " " & BirimC
         CSW = False
      End If
   End Sub

   Private Sub XDG2_XGrid_FocusedColumnChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XDG2.XGrid_FocusedColumnChanged
      Sati_Sutun_Degisti()
   End Sub

   Private Sub XDG2_XGrid_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XDG2.XGrid_RowCellClick
      ' A right click opens the context menu at the click point. Any other click opens the cell
      ' editor immediately.
      If (e.Button = Windows.Forms.MouseButtons.Right) Then
         Dim xp As New Point(e.X, e.Y)
         ContextMenu1.Show(XDG2, xp)
      Else
         XDG2.GridView1.ShowEditor()
      End If
   End Sub
   Private Sub XDG2_XGrid_ColumnPositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles XDG2.XGrid_ColumnPositionChanged
   End Sub
   Private Sub SimpleButton8_Click(sender As Object, e As EventArgs) Handles SimpleButton8.Click
      Panel7.Visible = False
   End Sub

   Private Sub SimpleButton9_Click(sender As Object, e As EventArgs) Handles SimpleButton9.Click
      ' The panel is seeded from the document header. Setting a depot value can raise the depot
      ' combo's SelectedIndexChanged, which refills the account fields. Copying the header
      ' accounts afterwards makes the header values the ones shown.
      C_DepoDegis.SelectedValue = CDEPO.SelectedValue
      G_DepoDegis.SelectedValue = GDEPO.SelectedValue
      C_SubeDegis.SelectedValue = CB_IS_CSUBE.SelectedValue
      G_SubeDegis.SelectedValue = CB_IS_GSUBE.SelectedValue
      HL_AlacakDegis.T_Adi.Text = HL_CarAlac.T_Adi.Text
      HL_AlacakDegis.T_Kod.Text = HL_CarAlac.T_Kod.Text
      HL_AlacakDegis.T_Kod.Tag = HL_CarAlac.T_Kod.Tag
      HL_BorcDegis.T_Adi.Text = HL_CarBorc.T_Adi.Text
      HL_BorcDegis.T_Kod.Text = HL_CarBorc.T_Kod.Text
      HL_BorcDegis.T_Kod.Tag = HL_CarBorc.T_Kod.Tag
      Panel7.Visible = True
   End Sub

   ''' <summary>
   ''' Finds the account and branch linked to the chosen outgoing depot through left joins, so a
   ''' depot without an account or branch still returns its row.
   ''' </summary>
   Private Sub C_DepoDegis_SelectedIndexChanged(sender As Object, e As EventArgs) Handles C_DepoDegis.SelectedIndexChanged
      Dim Sorgu As String
      Dim Tablo As New DataTable
      Sorgu = ""
      Sorgu = "SELECT cari.a_adi, cari.a_id, cari.a_kod, sube.a_adi as a_subeadi"
      Sorgu = Sorgu & " FROM " & KUL.tfrm & "ambar AS ambar LEFT OUTER JOIN"
      Sorgu = Sorgu & " " & KUL.tfrm & "cari AS cari ON ambar.a_cari_id = cari.a_id LEFT OUTER JOIN"
      Sorgu = Sorgu & " " & KUL.tfrm & "sube as sube on ambar.a_subeid=sube.a_id"
      Sorgu = Sorgu & " WHERE ambar.a_id=" & Val(C_DepoDegis.SelectedValue)
      Tablo = SQL_TABLO(Sorgu)
      HL_AlacakDegis.T_Adi.Text = NULA(Tablo, 0, "a_adi")
      HL_AlacakDegis.T_Kod.Text = NULA(Tablo, 0, "a_kod")
      ' The account id is kept in T_Kod.Tag, next to the displayed code and name.
      HL_AlacakDegis.T_Kod.Tag = NULN(Tablo, 0, "a_id")
      ' The branch is replaced only when the depot has a named branch. Otherwise the current
      ' branch choice is kept.
      If NULA(Tablo, 0, "a_subeadi") <> "" Then
         C_SubeDegis.Text = NULA(Tablo, 0, "a_subeadi")
      End If
   End Sub

   ''' <summary>
   ''' Works the same as the outgoing depot handler, but fills HL_BorcDegis and G_SubeDegis from the
   ''' chosen incoming depot.
   ''' </summary>
   Private Sub G_DepoDegis_SelectedIndexChanged(sender As Object, e As EventArgs) Handles G_DepoDegis.SelectedIndexChanged
      Dim Sorgu As String
      Dim Tablo As New DataTable
      Sorgu = ""
      Sorgu = "SELECT cari.a_adi, cari.a_id, cari.a_kod, sube.a_adi as a_subeadi"
      Sorgu = Sorgu & " FROM " & KUL.tfrm & "ambar AS ambar LEFT OUTER JOIN"
      Sorgu = Sorgu & " " & KUL.tfrm & "cari AS cari ON ambar.a_cari_id = cari.a_id LEFT OUTER JOIN"
      Sorgu = Sorgu & " " & KUL.tfrm & "sube as sube on ambar.a_subeid=sube.a_id"
      Sorgu = Sorgu & " WHERE ambar.a_id=" & Val(G_DepoDegis.SelectedValue)
      Tablo = SQL_TABLO(Sorgu)
      HL_BorcDegis.T_Adi.Text = NULA(Tablo, 0, "a_adi")
      HL_BorcDegis.T_Kod.Text = NULA(Tablo, 0, "a_kod")
      HL_BorcDegis.T_Kod.Tag = NULN(Tablo, 0, "a_id")
      If NULA(Tablo, 0, "a_subeadi") <> "" Then
         G_SubeDegis.Text = NULA(Tablo, 0, "a_subeadi")
      End If
   End Sub

End Class
