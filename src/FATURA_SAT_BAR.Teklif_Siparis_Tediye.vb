' Builds SQL text by string concatenation to list offer lines and order lines in the DGV3 and DGV2
' grids, and to post a bank movement row for an invoice. Table names carry the KUL.tfrm or
' KUL.tper prefix, and the filter values are read from form controls: the current XGrid1 row's
' "sid" cell, TextBox19.Tag and the date in TextBox5. The listing routines return at once when
' their group box is hidden. BANKAYA_TEDIYE inserts a nakitgc row, then writes a TERS_ISLEM entry,
' then updates balances through BG, and each step runs only if the one before it succeeded.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class FATURA_SAT_BAR
    Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Offer lines are inner-joined to their master, stock and cari rows, so a line with no matching
  ''' stock or cari row is dropped. Publisher and author are left-joined, so books without them
  ''' still appear with nulls in those columns. Nothing is queried while GroupBox9 is hidden.
  ''' </summary>
  Public Sub TEKLIF_BUL()
    Dim KOMUT As String = ""
    Dim TBL_CARI As New DataTable
    If GroupBox9.Visible = False Then Exit Sub
    KOMUT = ""
    KOMUT = "SELECT "
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_tur, "
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_id, "
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_sira, "
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_tarih AS tarih, " & eyaz.eyazdll4.KUL.tfrm & "stok.a_kod AS skod, " & eyaz.eyazdll4.KUL.tfrm & "stok.a_adi AS sadi, " & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_mik AS miktar, "
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "cari.a_kod AS ckod, "
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "cari.a_adi AS cadi, " & eyaz.eyazdll4.KUL.tfrm & "yazar.a_adi AS yazar, " & eyaz.eyazdll4.KUL.tfrm & "yayinevi.a_adi AS yayinevi,"
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_ack, "
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_brmfiy, " & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_kdv, " & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_isk, "
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "Teklifmas.a_kod, "
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "Teklifmas.a_bno "
    KOMUT += " FROM         " & eyaz.eyazdll4.KUL.tfrm & "Teklifdet INNER JOIN"
    ' A detail row matches its master on the pair a_tur plus a_id, so both columns must be
    ' compared.
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "Teklifmas ON " & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_tur = " & eyaz.eyazdll4.KUL.tfrm & "Teklifmas.a_tur AND " & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_id = " & eyaz.eyazdll4.KUL.tfrm & "Teklifmas.a_id INNER JOIN"
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "stok ON " & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_stok_id = " & eyaz.eyazdll4.KUL.tfrm & "stok.a_id INNER JOIN"
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "cari ON " & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_cari_id = " & eyaz.eyazdll4.KUL.tfrm & "cari.a_id LEFT OUTER JOIN"
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "yayinevi ON " & eyaz.eyazdll4.KUL.tfrm & "stok.a_yayinevi = " & eyaz.eyazdll4.KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "yazar ON " & eyaz.eyazdll4.KUL.tfrm & "stok.a_yazar = " & eyaz.eyazdll4.KUL.tfrm & "yazar.a_id"
    ' The WHERE clause exists only when ComboBox1x text equals the localized "Alınan" (a_tur 38)
    ' or "Verilen" (a_tur 39), and every later condition is appended with AND after it.
    If ComboBox1x.Text = eyaz.eyazdll4.Sozlukde_Bul("Alınan", eyaz.eyazdll4.L_LISAN) Then KOMUT += " WHERE  (" & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_tur = 38) "
    If ComboBox1x.Text = eyaz.eyazdll4.Sozlukde_Bul("Verilen", eyaz.eyazdll4.L_LISAN) Then KOMUT += " WHERE  (" & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_tur = 39) "

    ' Only lines whose master has a_kesin = 1 are listed.
    KOMUT += "  AND (" & eyaz.eyazdll4.KUL.tfrm & "Teklifmas.a_kesin = 1 )"
    ' Index 0 filters by the stock id in the current XGrid1 row, index 1 by the cari id in
    ' TextBox19.Tag, and index 2 by both. Any other index adds no filter. XGrid1 must have a
    ' current cell here. Val returns 0 for a non-numeric Tag, so the filter then looks for id 0.
    If ComboBox24.SelectedIndex = 0 Then KOMUT += " AND (" & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_stok_id = " & eyaz.eyazdll4.NULN(Me.XGrid1, Me.XGrid1.CurrentCell.RowIndex, "sid") & ") "
    If ComboBox24.SelectedIndex = 1 Then KOMUT += " AND (" & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_cari_id = " & Val(Me.TextBox19.Tag) & ")"
    If ComboBox24.SelectedIndex = 2 Then
      KOMUT += " AND (" & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_stok_id = " & eyaz.eyazdll4.NULN(Me.XGrid1, Me.XGrid1.CurrentCell.RowIndex, "sid") & ") "
      KOMUT += " AND (" & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_cari_id = " & Val(Me.TextBox19.Tag) & ")"
    End If

    KOMUT += " ORDER BY " & eyaz.eyazdll4.KUL.tfrm & "Teklifdet.a_tarih"

    ' The query is run as table "teklif", and binding it replaces whatever DGV3 showed before.
    TBL_CARI = eyaz.eyazdll4.SQL_TABLO(KOMUT, "teklif", False, False, False)
    Me.DGV3.DataSource = TBL_CARI

  End Sub
  ''' <summary>
  ''' Builds the same kind of query for order lines. The order tables use the KUL.tper prefix, while
  ''' stock, cari, author, publisher and warehouse keep KUL.tfrm, so one query spans both prefixes.
  ''' Nothing runs while GroupBox4 is hidden.
  ''' </summary>
  Public Sub SIP_BUL()
    Dim KOMUT As String = ""
    Dim TBL_CARI As New DataTable
    If GroupBox4.Visible = False Then Exit Sub
    KOMUT = ""
    KOMUT = "SELECT "
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_tur, "
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_id, "
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_sira, "
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_tarih AS tarih, " & eyaz.eyazdll4.KUL.tfrm & "stok.a_kod AS skod, " & eyaz.eyazdll4.KUL.tfrm & "stok.a_adi AS sadi, " & eyaz.eyazdll4.KUL.tper & "sipdet.a_mik AS miktar, "
    ' kalan is the quantity still open, a_mik minus a_kapamik. For example, 10 ordered with 4
    ' closed gives 6.
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_kapamik AS kapanan, " & eyaz.eyazdll4.KUL.tper & "sipdet.a_mik - " & eyaz.eyazdll4.KUL.tper & "sipdet.a_kapamik AS kalan, " & eyaz.eyazdll4.KUL.tfrm & "cari.a_kod AS ckod, "
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "cari.a_adi AS cadi, " & eyaz.eyazdll4.KUL.tfrm & "yazar.a_adi AS yazar, " & eyaz.eyazdll4.KUL.tfrm & "yayinevi.a_adi AS yayinevi,"
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_tel, " & eyaz.eyazdll4.KUL.tper & "sipdet.a_ack, "
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_brmfiy, " & eyaz.eyazdll4.KUL.tper & "sipdet.a_kdv, " & eyaz.eyazdll4.KUL.tper & "sipdet.a_isk, "
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipmas.a_kod, "
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipmas.a_bno ,"
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_did, "
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_dkur,"
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_gsisko,"

    ' a_tutar is quantity times unit price, before any discount or VAT. For example, 3 × 12.50
    ' gives 37.50.
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_mik * " & eyaz.eyazdll4.KUL.tper & "sipdet.a_brmfiy  as a_tutar,"

    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_isk1,"
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_isk2,"
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_isk3,"
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_isk4,"
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_isk5,"
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_ambar_id,"
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "ambar.a_adi as a_ambar_adi"

    KOMUT += " FROM         " & eyaz.eyazdll4.KUL.tper & "sipdet INNER JOIN"
    KOMUT += " " & eyaz.eyazdll4.KUL.tper & "sipmas ON " & eyaz.eyazdll4.KUL.tper & "sipdet.a_tur = " & eyaz.eyazdll4.KUL.tper & "sipmas.a_tur AND " & eyaz.eyazdll4.KUL.tper & "sipdet.a_id = " & eyaz.eyazdll4.KUL.tper & "sipmas.a_id INNER JOIN"
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "stok ON " & eyaz.eyazdll4.KUL.tper & "sipdet.a_stok_id = " & eyaz.eyazdll4.KUL.tfrm & "stok.a_id INNER JOIN"
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "cari ON " & eyaz.eyazdll4.KUL.tper & "sipdet.a_cari_id = " & eyaz.eyazdll4.KUL.tfrm & "cari.a_id LEFT OUTER JOIN"
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "yayinevi ON " & eyaz.eyazdll4.KUL.tfrm & "stok.a_yayinevi = " & eyaz.eyazdll4.KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "yazar ON " & eyaz.eyazdll4.KUL.tfrm & "stok.a_yazar = " & eyaz.eyazdll4.KUL.tfrm & "yazar.a_id LEFT OUTER JOIN"
    ' The warehouse is left-joined, so a line with no a_ambar_id is still listed and a_ambar_adi
    ' is null.
    KOMUT += " " & eyaz.eyazdll4.KUL.tfrm & "ambar ON " & eyaz.eyazdll4.KUL.tper & "sipdet.a_ambar_id  = " & eyaz.eyazdll4.KUL.tfrm & "ambar.a_id "

    ' The same localized texts choose the order type here, a_tur 33 or 34, and that choice opens
    ' the WHERE clause.
    If ComboBox21.Text = eyaz.eyazdll4.Sozlukde_Bul("Alınan", eyaz.eyazdll4.L_LISAN) Then KOMUT += " WHERE  (" & eyaz.eyazdll4.KUL.tper & "sipdet.a_tur = 33) "
    If ComboBox21.Text = eyaz.eyazdll4.Sozlukde_Bul("Verilen", eyaz.eyazdll4.L_LISAN) Then KOMUT += " WHERE  (" & eyaz.eyazdll4.KUL.tper & "sipdet.a_tur = 34) "

    KOMUT += "  AND (" & eyaz.eyazdll4.KUL.tper & "sipmas.a_kesin = 1 )"
    ' Closed masters (a_kapat other than 0) are excluded, and so are lines dated after the
    ' TextBox5 date. CDate throws if that box does not hold a valid date.
    KOMUT += " AND (" & eyaz.eyazdll4.KUL.tper & "sipmas.a_kapat =0 )"
    KOMUT += "  AND (" & eyaz.eyazdll4.KUL.tper & "sipdet.a_tarih <= '" & eyaz.eyazdll4.TTAR.TR2UK(CDate(TextBox5.Text)) & "' )"
    ' RadioButton1 keeps lines with a remaining quantity, RadioButton2 keeps fully closed lines,
    ' and RadioButton3 adds no condition, so every line passes.
    If Me.RadioButton1.Checked = True Then KOMUT += " AND (" & eyaz.eyazdll4.KUL.tper & "sipdet.a_mik - " & eyaz.eyazdll4.KUL.tper & "sipdet.a_kapamik > 0) "
    If Me.RadioButton2.Checked = True Then KOMUT += " AND (" & eyaz.eyazdll4.KUL.tper & "sipdet.a_mik - " & eyaz.eyazdll4.KUL.tper & "sipdet.a_kapamik = 0) "
    If Me.RadioButton3.Checked = True Then
    End If

    ' ComboBox5 works like ComboBox24 in TEKLIF_BUL, with 0 for stock, 1 for cari and 2 for both.
    If ComboBox5.SelectedIndex = 0 Then KOMUT += " AND (" & eyaz.eyazdll4.KUL.tper & "sipdet.a_stok_id = " & eyaz.eyazdll4.NULN(Me.XGrid1, Me.XGrid1.CurrentCell.RowIndex, "sid") & ") "
    If ComboBox5.SelectedIndex = 1 Then KOMUT += " AND (" & eyaz.eyazdll4.KUL.tper & "sipdet.a_cari_id = " & Val(Me.TextBox19.Tag) & ")"
    If ComboBox5.SelectedIndex = 2 Then
      KOMUT += " AND (" & eyaz.eyazdll4.KUL.tper & "sipdet.a_stok_id = " & eyaz.eyazdll4.NULN(Me.XGrid1, Me.XGrid1.CurrentCell.RowIndex, "sid") & ") "
      KOMUT += " AND (" & eyaz.eyazdll4.KUL.tper & "sipdet.a_cari_id = " & Val(Me.TextBox19.Tag) & ")"
    End If

    ' The search runs only when CheckBox4 is ticked and TextBox31 is not empty. It matches the
    ' barcode exactly or the name as a prefix through LIKE with a trailing %. Single quotes are
    ' doubled so the text stays inside the literal, so "Ali's" becomes N'Ali''s%'.
    If CheckBox4.Checked = True Then
      If TextBox31.Text <> "" Then


        Select Case ComboBox22.Text
          Case eyaz.eyazdll4.Sozlukde_Bul("Barkod", eyaz.eyazdll4.L_LISAN)
            KOMUT += " AND (" & eyaz.eyazdll4.KUL.tfrm & "stok.a_barkod = N'" & TextBox31.Text.Replace("'", "''") & "')"
          Case eyaz.eyazdll4.Sozlukde_Bul("Adı", eyaz.eyazdll4.L_LISAN)
            KOMUT += " AND (" & eyaz.eyazdll4.KUL.tfrm & "stok.a_adi Like N'" & TextBox31.Text.Replace("'", "''") & "%')"
        End Select
      End If
    End If
    ' Lines are sorted by date, and lines on the same date by a_sirano.
    KOMUT += " ORDER BY " & eyaz.eyazdll4.KUL.tper & "sipdet.a_tarih," & eyaz.eyazdll4.KUL.tper & "sipdet.a_sirano"

    TBL_CARI = eyaz.eyazdll4.SQL_TABLO(KOMUT, "siparis", False, False, False)
    Me.DGV2.DataSource = TBL_CARI

    ' When the search finds exactly one line, the search box is cleared and that row is selected,
    ' ready for the next entry. With zero or several lines the text is kept.
    If CheckBox4.Checked = True Then
      If TextBox31.Text <> "" Then
        If TBL_CARI.Rows.Count = 1 Then
          TextBox31.Text = ""
          DGV2.Rows(0).Selected = 1
        End If
      End If
    End If


  End Sub
  ''' <summary>
  ''' When kesin is 1, it inserts a nakitgc row, adds the matching TERS_ISLEM entry, and raises both
  ''' balances. When kesin is 0, it only lowers the same balances and touches no rows. Any other
  ''' value does nothing. The id from BN.Tag goes to a_banka_id and banka_guncelle, and the id from
  ''' TextBox19.Tag goes to a_ref_id and cari_guncelle.
  ''' </summary>
  Public Sub BANKAYA_TEDIYE(ByVal kesin As Integer, ByVal BN As System.Windows.Forms.TextBox, ByVal TUTAR As Double, ByVal Sube_Id As Long)
    Dim KOMUT As String = ""
    Dim banka_id As Long = 0
    Dim cari_Id As Long = 0
    Dim TUR As Long = 0
    Dim ID As Long = 0
    Dim TBL_CARI As New DataTable
    Dim BToplami As Double = 0
    Dim BKur As Double = 0
    Dim G_Brm As Double = 0
    Dim cExc_Id As Long = 0
    Dim TChg As Double = 0
    Dim TDolar As Double = 0
    cari_Id = Val(BN.Tag)
    banka_id = Val(TextBox19.Tag)
    If kesin = 1 Then
      TUR = 28

      ' The new id comes from TSAY.MAX_FIS_BANKA for type 28. It is also used for the "KKI-"
      ' transaction and document numbers, so id 105 gives "KKI-105".
      ID = TSAY.MAX_FIS_BANKA(TUR, 1)

      KOMUT = ""
      '*a_yer*a_yerid*a_yertur*

      KOMUT = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yerid, a_yertur, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_sube_id )"

      ' An INSERT ... SELECT with only constant columns inserts exactly one row.
      KOMUT &= " SELECT "
      KOMUT += " " & TUR & " AS a_tur, "
      KOMUT += " " & ID & " AS a_id, "
      KOMUT &= " 'C' AS a_gc, "
      KOMUT += " " & cari_Id & " AS a_banka_id, "
      KOMUT += " 'KKI-" & ID & "' AS a_islemno, "
      KOMUT += " 'KKI-" & ID & "' AS a_belgeno, "
      KOMUT += "  " & banka_id & "  AS a_ref_id, "
      KOMUT += " N'" & eyaz.eyazdll4.TTAR.TR2UK(CDate(TextBox5.Text)) & "' AS a_tarih, "
      KOMUT += " N'" & TextBox7.Text.Replace("'", "''") & " Nolu Faturanın Kredi Kartı İle taksit İşlemi' AS a_ack, "
      ' The amount goes through V_SIL and Val here, and the same expression feeds the reverse
      ' entry and both balance updates, so all three get the same number.
      KOMUT += " " & Val(eyaz.eyazdll4.V_SIL(TUTAR)) & " AS a_mebla, "
      KOMUT &= " 'FATURA' AS a_yer, "
      KOMUT += " " & Val(K_ID.Text) & " AS a_yerid, "
      KOMUT += " " & Val(FTUR.Tag) & " AS a_yertur, "
      KOMUT += " N'" & eyaz.eyazdll4.KUL.KOD & "' AS a_cuser, "
      ' The created and modified user, date and time are all set from the same KUL.KOD and the
      ' current clock.
      KOMUT += " N'" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
      KOMUT += " N'" & Date.Now.ToShortTimeString & "' AS a_ctime, "
      KOMUT += " N'" & eyaz.eyazdll4.KUL.KOD & "' AS a_muser, "
      KOMUT += " N'" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
      KOMUT += " N'" & Date.Now.ToShortTimeString & "' AS a_mtime,"
      ' A branch id of 0 is stored as NULL, not as 0.
      If Sube_Id = 0 Then
        KOMUT &= "  Null As a_sube_id  "
      Else
        KOMUT += "  " & Sube_Id & " as a_sube_id "
      End If


      ' The reverse entry and the balance updates run only if SQL_KOS reports success. If EKLE
      ' then fails, the nakitgc row stays but the balances are not changed.
      If eyazdll4.SQL_KOS(KOMUT) = True Then


        ' The reverse entry uses the TextBox19.Tag id as both T03 and T06. It reuses the same KKI
        ' number and the TextBox5 date, and its description is built from TextBox19, Label27 and
        ' TextBox7.
        Dim TERS_KAYIT As New eyaz.eyazdll4.TERS_ISLEM
        TERS_KAYIT.T03_T_ID = banka_id
        TERS_KAYIT.T04_ISLEM_NO = "KKI-" & ID
        TERS_KAYIT.T05_BELGE_NO = "KKI-" & ID
        TERS_KAYIT.T06_REF_ID = banka_id
        TERS_KAYIT.T07_TARIH = CDate(TextBox5.Text)
        TERS_KAYIT.T08_ACK = TextBox19.Text & " " & Label27.Text & " " & TextBox7.Text & " Fatura karşılığı ödenen"
        TERS_KAYIT.T09_MEBLA = Val(eyaz.eyazdll4.V_SIL(TUTAR))
        TERS_KAYIT.T10_YER = "FATURA"
        TERS_KAYIT.T11_YER_ID = K_ID.Text
        TERS_KAYIT.T12_YER_TUR = Val(FTUR.Tag)
        TERS_KAYIT.T18_SUBE_ID = Sube_Id
        ' "B+" and "A+" here are reversed by "B-" and "A-" when kesin is 0, with the same ids and
        ' amount.
        If TERS_KAYIT.EKLE(TUR) = True Then
          BG.cari_guncelle((banka_id), Val(V_SIL(TUTAR)), "B+")
          BG.banka_guncelle((cari_Id), Val(V_SIL(TUTAR)), "A+")
        End If


      End If
    End If
    ' The same ids and amount are reused, so calling this after a kesin 1 call takes both balances
    ' back by that amount.
    If kesin = 0 Then
      BG.cari_guncelle((banka_id), Val(V_SIL(TUTAR)), "B-")
      BG.banka_guncelle((cari_Id), Val(V_SIL(TUTAR)), "A-")
    End If
  End Sub


End Class
