' Copies the open stock card to the e-commerce product table, creating the product there or
' updating it. Button29_Click first checks that the local card is saved and that parameter 058 is
' enabled, then rejects a product code or name already used by another product. It reads price
' mappings and a depot id from row 1 of tbl_fiyattanim, fills an ETICARET object from the form and
' the depot's remaining stock, and calls STOK_EKLE or STOK_GUNCELLE. The EKKON label carries the
' site-side state: its Text tells new from existing, and its Tag holds the site product id.
Imports eyaz.eyazdll4
Imports DevExpress
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors
Imports clib
Imports genel
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports DevExpress.XtraTreeList.Nodes
Imports System.Drawing.Drawing2D
Partial Public Class STOK
    Inherits Form

    ''' <summary>
    ''' Each early Exit Sub leaves the site untouched, because nothing is sent until the final
    ''' STOK_EKLE or STOK_GUNCELLE call.
    ''' </summary>
    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        ' KKON reflects the local stock card; K_ID is used below as the local stock id, so an
        ' unsaved card has no usable id to send.
        If KKON.Text = X_YENI_KAYIT Then MKUTU("Lütfen Önce Stok kartını kaydediniz.", "T", "Dikkat")
        If KKON.Text = X_YENI_KAYIT Then Exit Sub
        ' Parameter 058 is read here, and an XL_Hayir value stops the upload with a warning.
        If Parametre(-1, "058") = XL_Hayir Then
            MKUTU("E-ticaret parametresiniz açık değildir.Lütfen Parametrelerinizi Kontrol ediniz.", "T", "Dikkat")
            Exit Sub
        End If
        Dim _EcQueryStr As String = ""
        Dim _DtTemp As New DataTable
        Dim _EstokFY1Alan As String = ""
        Dim _EstokFY2Alan As String = ""
        Dim _EstokFY3Alan As String = ""
        Dim _EstokFY4Alan As String = ""
        Dim _EstokFY5Alan As String = ""
        Dim _EstokFY6Alan As String = ""
        Dim _EstokFY7Alan As String = ""
        Dim _EstokDepoId As Integer = 0
        ' For a product not yet on the site, any existing row with the same code or the same name
        ' is a conflict. The code check runs first, so a card clashing on both reports only the
        ' code.
        If EKKON.Text = X_YENI_KAYIT Then
            _EcQueryStr = ""
            _EcQueryStr = "SELECT a_id, a_kod, a_adi "
            _EcQueryStr += " FROM tbl_urun"
            ' Single quotes are doubled so a code such as O'Brien stays inside the N'...' literal;
            ' the N prefix keeps Turkish characters intact in the comparison.
            _EcQueryStr += " WHERE(a_kod = N'" & TextBox4.Text.Replace("'", "''") & "')"
            _DtTemp = SQL_TABLO_2005(E_SQL, _EcQueryStr, "A", False, False, False, False)
            If _DtTemp.Rows.Count > 0 Then
                MKUTU(TextBox4.Text & Sozlukde_Bul(" kodu ", L_LISAN) & NULA(_DtTemp, 0, "a_adi") & Sozlukde_Bul(" ürününde kullanılmış. Lütfen kodu değiştiriniz.", L_LISAN), "T", "Uyarı")
                TextBox4.Focus()
                Exit Sub
            End If
            _EcQueryStr = ""
            _EcQueryStr = "SELECT a_id, a_kod, a_adi "
            _EcQueryStr += " FROM tbl_urun"
            _EcQueryStr += " WHERE(a_adi = N'" & TextBox12.Text.Replace("'", "''") & "')"
            _DtTemp = SQL_TABLO_2005(E_SQL, _EcQueryStr, "A", False, False, False, False)
            If _DtTemp.Rows.Count > 0 Then
                MKUTU(TextBox12.Text & Sozlukde_Bul("  adı  ", L_LISAN) & NULA(_DtTemp, 0, "a_kod") & Sozlukde_Bul(" kodlu  ürününde kullanılmış. Lütfen adı değiştiriniz.", L_LISAN), "T", "Uyarı")
                TextBox12.Focus()
                Exit Sub
            End If
        End If
        ' For a product already on the site, its own row is excluded with a_id <> Val(EKKON.Tag).
        ' Saving unchanged code and name therefore does not flag itself, while a match on any
        ' other product still blocks the save.
        If EKKON.Text = X_ESKI_KAYIT Then
            _EcQueryStr = ""
            _EcQueryStr = "SELECT a_id, a_kod, a_adi "
            _EcQueryStr += " FROM tbl_urun"
            _EcQueryStr += " WHERE(a_kod = N'" & TextBox4.Text.Replace("'", "''") & "') and a_id <> " & Val(EKKON.Tag) & ""
            _DtTemp = SQL_TABLO_2005(E_SQL, _EcQueryStr, "A", False, False, False, False)
            If _DtTemp.Rows.Count > 0 Then
                MKUTU(TextBox4.Text & Sozlukde_Bul(" kodu ", L_LISAN) & NULA(_DtTemp, 0, "a_adi") & Sozlukde_Bul(" ürününde kullanılmış. Lütfen kodu değiştiriniz.", L_LISAN), "T", "Uyarı")
                TextBox4.Focus()
                Exit Sub
            End If
            _EcQueryStr = ""
            _EcQueryStr = "SELECT a_id, a_kod, a_adi "
            _EcQueryStr += " FROM tbl_urun"
            _EcQueryStr += " WHERE(a_adi = N'" & TextBox12.Text.Replace("'", "''") & "') and a_id <> " & Val(EKKON.Tag) & ""
            _DtTemp = SQL_TABLO_2005(E_SQL, _EcQueryStr, "A", False, False, False, False)
            If _DtTemp.Rows.Count > 0 Then
                MKUTU(TextBox12.Text & Sozlukde_Bul("  adı  ", L_LISAN) & NULA(_DtTemp, 0, "a_kod") & Sozlukde_Bul(" kodlu  ürününde kullanılmış. Lütfen adı değiştiriniz.", L_LISAN), "T", "Uyarı")
                TextBox12.Focus()
                Exit Sub
            End If
        End If
        ' Row 1 of tbl_fiyattanim holds, for each of the six site price slots and the market
        ' price, the label of the form field that feeds it, plus the depot whose stock is sent.
        ' Without that row, every label stays empty and the depot id stays 0.
        _EcQueryStr = ""
        _EcQueryStr = "SELECT a_id, a_fiyat1, a_fiyat2, a_fiyat3, a_fiyat4, a_fiyat5, a_fiyat6, a_depoid, a_piyasa"
        _EcQueryStr += " FROM tbl_fiyattanim"
        _EcQueryStr += " WHERE(a_id = 1)"
        _DtTemp = SQL_TABLO_2005(E_SQL, _EcQueryStr, "A", False, False, False, False)
        If _DtTemp.Rows.Count > 0 Then
            _EstokFY1Alan = NULA(_DtTemp, 0, "a_fiyat1")
            _EstokFY2Alan = NULA(_DtTemp, 0, "a_fiyat2")
            _EstokFY3Alan = NULA(_DtTemp, 0, "a_fiyat3")
            _EstokFY4Alan = NULA(_DtTemp, 0, "a_fiyat4")
            _EstokFY5Alan = NULA(_DtTemp, 0, "a_fiyat5")
            _EstokFY6Alan = NULA(_DtTemp, 0, "a_fiyat6")
            _EstokDepoId = NULN(_DtTemp, 0, "a_depoid")
            _EstokFY7Alan = NULA(_DtTemp, 0, "a_piyasa")
        End If
        ' ESTOK01ID starts as the site id from EKKON.Tag. For a new product that is whatever the
        ' Tag holds before the first save, and Val gives 0 for empty or non-numeric text.
        Dim _EcTicaret As New ETICARET
        _EcTicaret.ESTOK01ID = Val(EKKON.Tag)
        _EcTicaret.ESTOK02KOD = TextBox4.Text
        _EcTicaret.ESTOK03AD = TextBox12.Text
        _EcTicaret.ESTOK04RESIM = ERESIM.Text
        _EcTicaret.ESTOK05BIRIM = TextBox3.Text
        _EcTicaret.ESTOK06SKDVOR = TextBox11.Text
        ' Each price label selects one form field, so two slots may carry the same value. An empty
        ' label gives 0, and a label matching no case assigns nothing to that slot. Val reads only
        ' the leading numeric part, so Val("12.5x") is 12.5, and text starting with a letter gives
        ' 0.
        Select Case _EstokFY1Alan
            Case ""
                _EcTicaret.ESTOK07FIY1 = 0
            Case "Alış Fiyatı"
                _EcTicaret.ESTOK07FIY1 = Val(V_SIL(TextBox17.Text))
            Case "Satış Fiyatı"
                _EcTicaret.ESTOK07FIY1 = Val(V_SIL(TextBox16.Text))
            Case "Ö.Fiyat1"
                _EcTicaret.ESTOK07FIY1 = Val(V_SIL(TextBox67.Text))
            Case "Ö.Fiyat2"
                _EcTicaret.ESTOK07FIY1 = Val(V_SIL(TextBox68.Text))
            Case "Ö.Fiyat3"
                _EcTicaret.ESTOK07FIY1 = Val(V_SIL(TextBox69.Text))
            Case "Ö.Fiyat4"
                _EcTicaret.ESTOK07FIY1 = Val(V_SIL(TextBox70.Text))
            Case "Ö.Fiyat5"
                _EcTicaret.ESTOK07FIY1 = Val(V_SIL(TextBox71.Text))
            Case "Ö.Fiyat6"
                _EcTicaret.ESTOK07FIY1 = Val(V_SIL(TextBox72.Text))
        End Select
        ' Same label-to-field mapping as the first slot, applied to the second price slot.
        Select Case _EstokFY2Alan
            Case ""
                _EcTicaret.ESTOK08FIY2 = 0
            Case "Alış Fiyatı"
                _EcTicaret.ESTOK08FIY2 = Val(V_SIL(TextBox17.Text))
            Case "Satış Fiyatı"
                _EcTicaret.ESTOK08FIY2 = Val(V_SIL(TextBox16.Text))
            Case "Ö.Fiyat1"
                _EcTicaret.ESTOK08FIY2 = Val(V_SIL(TextBox67.Text))
            Case "Ö.Fiyat2"
                _EcTicaret.ESTOK08FIY2 = Val(V_SIL(TextBox68.Text))
            Case "Ö.Fiyat3"
                _EcTicaret.ESTOK08FIY2 = Val(V_SIL(TextBox69.Text))
            Case "Ö.Fiyat4"
                _EcTicaret.ESTOK08FIY2 = Val(V_SIL(TextBox70.Text))
            Case "Ö.Fiyat5"
                _EcTicaret.ESTOK08FIY2 = Val(V_SIL(TextBox71.Text))
            Case "Ö.Fiyat6"
                _EcTicaret.ESTOK08FIY2 = Val(V_SIL(TextBox72.Text))
        End Select
        Select Case _EstokFY3Alan
            Case ""
                _EcTicaret.ESTOK09FIY3 = 0
            Case "Alış Fiyatı"
                _EcTicaret.ESTOK09FIY3 = Val(V_SIL(TextBox17.Text))
            Case "Satış Fiyatı"
                _EcTicaret.ESTOK09FIY3 = Val(V_SIL(TextBox16.Text))
            Case "Ö.Fiyat1"
                _EcTicaret.ESTOK09FIY3 = Val(V_SIL(TextBox67.Text))
            Case "Ö.Fiyat2"
                _EcTicaret.ESTOK09FIY3 = Val(V_SIL(TextBox68.Text))
            Case "Ö.Fiyat3"
                _EcTicaret.ESTOK09FIY3 = Val(V_SIL(TextBox69.Text))
            Case "Ö.Fiyat4"
                _EcTicaret.ESTOK09FIY3 = Val(V_SIL(TextBox70.Text))
            Case "Ö.Fiyat5"
                _EcTicaret.ESTOK09FIY3 = Val(V_SIL(TextBox71.Text))
            Case "Ö.Fiyat6"
                _EcTicaret.ESTOK09FIY3 = Val(V_SIL(TextBox72.Text))
        End Select
        Select Case _EstokFY4Alan
            Case ""
                _EcTicaret.ESTOK10FIY4 = 0
            Case "Alış Fiyatı"
                _EcTicaret.ESTOK10FIY4 = Val(V_SIL(TextBox17.Text))
            Case "Satış Fiyatı"
                _EcTicaret.ESTOK10FIY4 = Val(V_SIL(TextBox16.Text))
            Case "Ö.Fiyat1"
                _EcTicaret.ESTOK10FIY4 = Val(V_SIL(TextBox67.Text))
            Case "Ö.Fiyat2"
                _EcTicaret.ESTOK10FIY4 = Val(V_SIL(TextBox68.Text))
            Case "Ö.Fiyat3"
                _EcTicaret.ESTOK10FIY4 = Val(V_SIL(TextBox69.Text))
            Case "Ö.Fiyat4"
                _EcTicaret.ESTOK10FIY4 = Val(V_SIL(TextBox70.Text))
            Case "Ö.Fiyat5"
                _EcTicaret.ESTOK10FIY4 = Val(V_SIL(TextBox71.Text))
            Case "Ö.Fiyat6"
                _EcTicaret.ESTOK10FIY4 = Val(V_SIL(TextBox72.Text))
        End Select
        Select Case _EstokFY5Alan
            Case ""
                _EcTicaret.ESTOK11FIY5 = 0
            Case "Alış Fiyatı"
                _EcTicaret.ESTOK11FIY5 = Val(V_SIL(TextBox17.Text))
            Case "Satış Fiyatı"
                _EcTicaret.ESTOK11FIY5 = Val(V_SIL(TextBox16.Text))
            Case "Ö.Fiyat1"
                _EcTicaret.ESTOK11FIY5 = Val(V_SIL(TextBox67.Text))
            Case "Ö.Fiyat2"
                _EcTicaret.ESTOK11FIY5 = Val(V_SIL(TextBox68.Text))
            Case "Ö.Fiyat3"
                _EcTicaret.ESTOK11FIY5 = Val(V_SIL(TextBox69.Text))
            Case "Ö.Fiyat4"
                _EcTicaret.ESTOK11FIY5 = Val(V_SIL(TextBox70.Text))
            Case "Ö.Fiyat5"
                _EcTicaret.ESTOK11FIY5 = Val(V_SIL(TextBox71.Text))
            Case "Ö.Fiyat6"
                _EcTicaret.ESTOK11FIY5 = Val(V_SIL(TextBox72.Text))
        End Select
        Select Case _EstokFY6Alan
            Case ""
                _EcTicaret.ESTOK12FIY6 = 0
            Case "Alış Fiyatı"
                _EcTicaret.ESTOK12FIY6 = Val(V_SIL(TextBox17.Text))
            Case "Satış Fiyatı"
                _EcTicaret.ESTOK12FIY6 = Val(V_SIL(TextBox16.Text))
            Case "Ö.Fiyat1"
                _EcTicaret.ESTOK12FIY6 = Val(V_SIL(TextBox67.Text))
            Case "Ö.Fiyat2"
                _EcTicaret.ESTOK12FIY6 = Val(V_SIL(TextBox68.Text))
            Case "Ö.Fiyat3"
                _EcTicaret.ESTOK12FIY6 = Val(V_SIL(TextBox69.Text))
            Case "Ö.Fiyat4"
                _EcTicaret.ESTOK12FIY6 = Val(V_SIL(TextBox70.Text))
            Case "Ö.Fiyat5"
                _EcTicaret.ESTOK12FIY6 = Val(V_SIL(TextBox71.Text))
            Case "Ö.Fiyat6"
                _EcTicaret.ESTOK12FIY6 = Val(V_SIL(TextBox72.Text))
        End Select
        ' The seventh mapping, from the a_piyasa column, feeds the market price field ESTOK13FIYP
        ' with the same rules.
        Select Case _EstokFY7Alan
            Case ""
                _EcTicaret.ESTOK13FIYP = 0
            Case "Alış Fiyatı"
                _EcTicaret.ESTOK13FIYP = Val(V_SIL(TextBox17.Text))
            Case "Satış Fiyatı"
                _EcTicaret.ESTOK13FIYP = Val(V_SIL(TextBox16.Text))
            Case "Ö.Fiyat1"
                _EcTicaret.ESTOK13FIYP = Val(V_SIL(TextBox67.Text))
            Case "Ö.Fiyat2"
                _EcTicaret.ESTOK13FIYP = Val(V_SIL(TextBox68.Text))
            Case "Ö.Fiyat3"
                _EcTicaret.ESTOK13FIYP = Val(V_SIL(TextBox69.Text))
            Case "Ö.Fiyat4"
                _EcTicaret.ESTOK13FIYP = Val(V_SIL(TextBox70.Text))
            Case "Ö.Fiyat5"
                _EcTicaret.ESTOK13FIYP = Val(V_SIL(TextBox71.Text))
            Case "Ö.Fiyat6"
                _EcTicaret.ESTOK13FIYP = Val(V_SIL(TextBox72.Text))
        End Select
        ' Each of the six extra flags becomes one of three codes. "Y" means the checkbox has no
        ' caption, "E" means it is checked and "H" means it is unchecked. The caption test comes
        ' first, so an uncaptioned box sends "Y" even when checked.
        If CheckBox6.Text = "" Then
            _EcTicaret.ESTOK27ALAN1 = "Y"
        Else
            If CheckBox6.Checked = True Then
                _EcTicaret.ESTOK27ALAN1 = "E"
            Else
                _EcTicaret.ESTOK27ALAN1 = "H"
            End If
        End If
        If CheckBox7.Text = "" Then
            _EcTicaret.ESTOK28ALAN2 = "Y"
        Else
            If CheckBox7.Checked = True Then
                _EcTicaret.ESTOK28ALAN2 = "E"
            Else
                _EcTicaret.ESTOK28ALAN2 = "H"
            End If
        End If
        If CheckBox8.Text = "" Then
            _EcTicaret.ESTOK29ALAN3 = "Y"
        Else
            If CheckBox8.Checked = True Then
                _EcTicaret.ESTOK29ALAN3 = "E"
            Else
                _EcTicaret.ESTOK29ALAN3 = "H"
            End If
        End If
        If CheckBox9.Text = "" Then
            _EcTicaret.ESTOK30ALAN4 = "Y"
        Else
            If CheckBox9.Checked = True Then
                _EcTicaret.ESTOK30ALAN4 = "E"
            Else
                _EcTicaret.ESTOK30ALAN4 = "H"
            End If
        End If
        If CheckBox10.Text = "" Then
            _EcTicaret.ESTOK31ALAN5 = "Y"
        Else
            If CheckBox10.Checked = True Then
                _EcTicaret.ESTOK31ALAN5 = "E"
            Else
                _EcTicaret.ESTOK31ALAN5 = "H"
            End If
        End If
        If CheckBox11.Text = "" Then
            _EcTicaret.ESTOK32ALAN6 = "Y"
        Else
            If CheckBox11.Checked = True Then
                _EcTicaret.ESTOK32ALAN6 = "E"
            Else
                _EcTicaret.ESTOK32ALAN6 = "H"
            End If
        End If
        ' Dimensions come from the Tsayi numeric controls' D_Deger values as entered.
        _EcTicaret.ESTOK14EN = Tsayi3.D_Deger
        _EcTicaret.ESTOK15BOY = Tsayi4.D_Deger
        _EcTicaret.ESTOK16YUK = Tsayi5.D_Deger
        ' Desi is the product of the three dimensions divided by 3000. For example, 30 × 20 × 10 =
        ' 6000, and 6000 / 3000 gives 2. A zero in any dimension makes it 0.
        _EcTicaret.ESTOK17DESI = (Tsayi3.D_Deger * Tsayi4.D_Deger * Tsayi5.D_Deger) / 3000
        ' The quantity comes from the local stock table through B_SQL, not E_SQL. The table name
        ' gets the KUL.tfrm prefix, and the row is the one for the mapped depot and this card's
        ' K_ID.
        _EcQueryStr = ""
        _EcQueryStr = "SELECT a_ambid, a_id, a_minstok, a_maxstok, a_onem, a_giren, a_cikan, a_kalan"
        _EcQueryStr += " FROM " & KUL.tfrm & "stokdeg"
        _EcQueryStr += " WHERE a_ambid=" & _EstokDepoId & " AND a_id=" & Val(K_ID.Text) & ""
        _DtTemp = SQL_TABLO_2005(B_SQL, _EcQueryStr, "A", False, False, False, False)
        ' Only the a_kalan column of the first returned row is sent as the stock quantity.
        _EcTicaret.ESTOK18MIK = NULD(_DtTemp, 0, "a_kalan")
        ' Groups form a chain. A level is sent only when every level above it is non-empty, so an
        ' empty ComboBox16 stops levels 2 to 4 even if ComboBox17 has text. If the box is checked
        ' but ComboBox3 is empty, no group field is assigned at all.
        If CheckBox5.Checked = True Then
            If Not ComboBox3.Text = "" Then
                _EcTicaret.ESTOK19GRP1 = ComboBox3.Text
                If Not ComboBox16.Text = "" Then
                    _EcTicaret.ESTOK20GRP2 = ComboBox16.Text
                    If Not ComboBox17.Text = "" Then
                        _EcTicaret.ESTOK21GRP3 = ComboBox17.Text
                        If Not ComboBox20.Text = "" Then
                            _EcTicaret.ESTOK22GRP4 = ComboBox20.Text
                        End If
                    End If
                End If
            End If
        Else
            ' With groups switched off, all four levels are sent as empty strings, which clears
            ' them on the site instead of leaving them unassigned.
            _EcTicaret.ESTOK19GRP1 = ""
            _EcTicaret.ESTOK20GRP2 = ""
            _EcTicaret.ESTOK21GRP3 = ""
            _EcTicaret.ESTOK22GRP4 = ""
        End If
        ' Model is sent only together with a brand, in the same way as the group chain.
        If Not ComboBox18.Text = "" Then
            _EcTicaret.ESTOK23MRK = ComboBox18.Text
            If Not ComboBox19.Text = "" Then
                _EcTicaret.ESTOK24MOD = ComboBox19.Text
            End If
        End If
        ' Author and publisher names are taken from their labels only when the matching text box's
        ' Tag holds a non-zero value; otherwise those fields are not assigned.
        If Not Val(TextBox47.Tag) = 0 Then
            _EcTicaret.ESTOK25YAZ = Label64.Text
        End If
        If Not Val(TextBox48.Tag) = 0 Then
            _EcTicaret.ESTOK26YAYEV = Label65.Text
        End If
        ' The CheckBox_Int_Aktif state is sent as "E" or "H" in ESTOK33YAYIN.
        If CheckBox_Int_Aktif.Checked = True Then
            _EcTicaret.ESTOK33YAYIN = "E"
        Else
            _EcTicaret.ESTOK33YAYIN = "H"
        End If
        ' The EKKON state picks insert or update, and both calls receive the local stock id. The
        ' form changes only when the call returns True; on False, nothing on the form changes.
        If EKKON.Text = X_YENI_KAYIT Then
            If _EcTicaret.STOK_EKLE(Val(K_ID.Text)) = True Then
                ' ESTOK01ID is copied back into EKKON.Tag and the label is switched to the
                ' existing state. This makes the next click take the update branch and exclude
                ' this id in the duplicate checks.
                EKKON.Tag = _EcTicaret.ESTOK01ID
                EKKON.Text = X_ESKI_KAYIT
                EKKON.ForeColor = Drawing.Color.Red
                MKUTU("Ürün İnternet Sitesine Kaydedildi.", "T", "Dikkat")
            End If
        ElseIf EKKON.Text = X_ESKI_KAYIT Then
            ' The update branch refreshes the label the same way as the insert branch, so both end
            ' in an identical form state.
            If _EcTicaret.STOK_GUNCELLE(Val(K_ID.Text)) = True Then
                EKKON.Tag = _EcTicaret.ESTOK01ID
                EKKON.Text = X_ESKI_KAYIT
                EKKON.ForeColor = Drawing.Color.Red
                MKUTU("Ürün İnternet Sitesine Kaydedildi.", "T", "Dikkat")
            End If
        Else
            ' An EKKON text matching neither state sends nothing.
            Exit Sub
        End If
    End Sub
End Class
