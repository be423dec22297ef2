' Loads an existing order header from the sipmas table into this form for editing, and inserts a
' new order header built from the form's fields. belge_duzelt takes the record's type and id
' either from the pending GTUR/GID values, which it then clears, or from the selected grid row. It
' locks the record through Belge_Kilitle, enables or disables controls depending on whether the
' record is final, fills the fields, then calls stok_fisi and T_TOPLAM_HESAPLA. EVRAK_EKLE
' validates the form, makes the document code unique within the type, takes a new id from
' TSAY.MAX_FIS_SIP and runs a single INSERT ... SELECT. Related ids travel between the methods in
' control Tags, such as FTUR.Tag, K_ID.Tag, TextBox19.Tag, TextBox12.Tag and TextBox13.Tag.
Imports DevExpress.XtraEditors
Imports eyaz

Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from one order header and leaves it in edit mode. It exits without a message
    ''' when the type or id resolves to 0 or the lock fails, and shows a warning when no grid row
    ''' can be read.
    ''' </summary>
    Public Sub belge_duzelt()
        Dim SQLCOM As String = ""
        Dim SDT As New DataTable
        ' A nonzero Kesin marks the record as final, which makes most inputs and the line grid
        ' read-only further down.
        Dim GLTUR As Long = 0 : Dim GLID As Long = 0 : Dim Kesin As Long = 0
        Dim dteks As New DataTable

        ' stok_fisi runs with -1, -1 before a record is chosen, and again near the end with the
        ' real type and id once the header fields are filled.
        stok_fisi(-1, -1)

        Try
            ' Pending GTUR/GID values win over the grid selection. They are zeroed so the next
            ' call falls back to the grid. On this path Kesin comes from the save button caption:
            ' XL_ONAYLA means 0, any other caption means 1.
            If GTUR <> 0 And GID <> 0 Then
                GLTUR = GTUR
                GLID = GID
                GTUR = 0
                GID = 0
                If BFis_Kaydet.Text = XL_ONAYLA Then Kesin = 0 Else Kesin = 1
            Else
                ' With no current cell, CurrentCell.RowIndex throws and the Catch shows the
                ' warning. An empty cell gives Val 0, which ends the method at the check below.
                GLTUR = Val(Trim(DGV1.Item("a_tur", DGV1.CurrentCell.RowIndex).Value))
                GLID = Val(Trim(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))
                Kesin = Val(Trim(DGV1.Item("a_kesin", DGV1.CurrentCell.RowIndex).Value))
            End If
            K_ID.Text = GLID.ToString
            K_ID.Tag = K_ID.Text
        Catch ex As Exception
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End Try
        If GLTUR = 0 Or GLID = 0 Then Exit Sub
        ' A failed lock exits before any field is overwritten, but only after the stok_fisi(-1,
        ' -1) call above.
        If Belge_Kilitle("SIPARIS", GLTUR, GLID, 0) = False Then
            Exit Sub
        End If
        ' For a final record, KurGuncelleCheck is unchecked here and for an open one it is
        ' checked, but both settings are overwritten from a_kur_guncelle further down.
        If Kesin <> 0 Then

            BFis_Kaydet.Text = XL_ONAYIPTAL
            Button7.Enabled = False : TextBox20.Enabled = False : TextBox7.Enabled = False
            Button10.Enabled = False : TextBox19.Enabled = False
            Button14.Enabled = False : TextBox12.Enabled = False
            Button12.Enabled = False : TextBox13.Enabled = False
            B_RezDep.Enabled = False : ComboBox7.Enabled = False
            KurGuncelleCheck.Checked = False : ComboBox9.Enabled = False
        Else
            BFis_Kaydet.Text = XL_ONAYLA
            Button7.Enabled = True : TextBox20.Enabled = True : TextBox7.Enabled = True
            Button10.Enabled = True : TextBox19.Enabled = True
            Button14.Enabled = True : TextBox12.Enabled = True
            Button12.Enabled = True : TextBox13.Enabled = True
            B_RezDep.Enabled = True : ComboBox7.Enabled = True
            ComboBox9.Enabled = True
            KurGuncelleCheck.Checked = True
        End If
        SQLCOM = ""
        SQLCOM = "SELECT a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_teslim, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_giskonto, a_kalisktop, "
        SQLCOM = SQLCOM + " a_is_odesek, a_is_sevsek, a_is_ambsek, a_is_naksek, a_cyansit, a_syansit, a_sipaltur, a_sube_id, a_fl_id, a_cambar_id, a_kdvtevora, a_kdvtevtut, a_gelsip," & _
                                      "  a_did, a_dtut, a_dkur, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_scari, a_sadres1, a_sadres2, a_svno, a_svda, a_websipid, a_tah_tur, a_tah_bnk, a_tah_tak, a_tah_tut, a_tah_kup,a_kur_guncelle "
        SQLCOM = SQLCOM + " FROM " & KUL.tper & "sipmas"
        SQLCOM = SQLCOM + " WHERE a_tur = " & GLTUR & " AND a_id = " & GLID & "" & ""
        ' Only the first row of the result is read. The WHERE clause matches on both type and id.
        SDT = SQL_TABLO(SQLCOM, "T", False, False, False)
        Web_Sip_ID = NULN(SDT, 0, "a_websipid")
        ' For web orders, Label100 shows the payment kind and amount. For example, with a_tah_tur
        ' 1 and a_tah_kup 50 it reads "Kredi Kartı : <a_tah_tut> Puan İle : 50". A type outside
        ' 1–4 leaves Label100 unchanged, apart from the points suffix.
        If Web_Sip_ID <> 0 Then
            Select Case NULN(SDT, 0, "a_tah_tur")
                Case 1
                    Label100.Text = "Kredi Kartı : " & NULD(SDT, 0, "a_tah_tut")
                Case 2
                    Label100.Text = "Banka Havale: " & NULD(SDT, 0, "a_tah_tut")
                Case 3
                    Label100.Text = "Bkm Express : " & NULD(SDT, 0, "a_tah_tut")
                Case 4
                    Label100.Text = "Puan İle    : " & NULD(SDT, 0, "a_tah_kup")
            End Select
            ' Type 4 already shows the points amount, so the suffix is added only for the other
            ' types.
            If (NULN(SDT, 0, "a_tah_tur") <> 4) And NULN(SDT, 0, "a_tah_kup") <> 0 Then
                Label100.Text = Label100.Text & " Puan İle    : " & NULD(SDT, 0, "a_tah_kup")
            End If
        Else
            Label100.Text = ""
        End If
        ' The query filters on a_tur = GLTUR, so the name lookup and FTUR.Tag refer to the same
        ' type.
        FTUR.Text = VT_BILGI(KUL.tper & "maxid", "a_id", "a_adi", NULN(SDT, 0, "a_tur"))
        FTUR.Tag = GLTUR
        CB_IS_SUBE.Enabled = True : CB_IS_SUBE.SelectedValue = NULN(SDT, 0, "a_sube_id")
        L_FLISTE.Tag = NULN(SDT, 0, "a_fl_id") : L_FLISTE.Text = VT_BILGI(KUL.tfrm & "flistem", "a_id", "a_adi", NULN(SDT, 0, "a_fl_id"))
        CheckBox1.Checked = DOGRU_YANLIS_T(CInt(NULN(SDT, 0, "a_gelsip")))
        TextBox5.Text = TTAR.KTAR(NULA(SDT, 0, "a_tarih")) : TextBox3.Text = TTAR.KTAR(NULA(SDT, 0, "a_teslim"))
        TextBox7.Text = NULA(SDT, 0, "a_kod") : TextBox8.Text = NULA(SDT, 0, "a_bno") : TextBox9.Text = NULA(SDT, 0, "a_ack")
        ' Each reference keeps its id in Tag, the code in Text and the name in a label. EVRAK_EKLE
        ' reads the ids back from these Tags, so the Tags must be set, not just the visible text.
        TextBox19.Tag = NULA(SDT, 0, "a_cari_id") : TextBox19.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", Val(TextBox19.Tag))
        Label27.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", Val(TextBox19.Tag))
        TextBox12.Tag = NULA(SDT, 0, "a_ambar_id") : TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", Val(TextBox12.Tag))
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Val(TextBox12.Tag))
        TextBox13.Tag = NULA(SDT, 0, "a_cambar_id") : TextBox13.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", Val(TextBox13.Tag)) : Label56.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Val(TextBox13.Tag))
        ' The format shows at least two and at most eight decimals with thousands grouping.
        TextBox20.Text = Format(NULD(SDT, 0, "a_giskonto"), "##,##0.#0######")
        Label17.Text = Format(NULD(SDT, 0, "a_kalisktop"), "##,##0.#0######")
        TextBox16.Text = NULA(SDT, 0, "a_is_odesek") : TextBox17.Text = NULA(SDT, 0, "a_is_sevsek")
        TextBox18.Text = NULA(SDT, 0, "a_is_ambsek") : TextBox21.Text = NULA(SDT, 0, "a_is_naksek")
        ComboBox7.Text = NULA(SDT, 0, "a_cyansit") : ComboBox9.Text = NULA(SDT, 0, "a_syansit")
        KDVT_OR.Text = NULD(SDT, 0, "a_kdvtevora") : KDVT_TUT.Text = NULD(SDT, 0, "a_kdvtevtut")

        Try
            ' CBool on a DBNull value throws, so a null a_kur_guncelle falls to the Catch and
            ' leaves the box unchecked.
            If CBool(SDT.Rows(0).Item("a_kur_guncelle")) = True Then
                KurGuncelleCheck.Checked = True
            Else
                KurGuncelleCheck.Checked = False
            End If
        Catch ex As Exception
            KurGuncelleCheck.Checked = False
        End Try


        ComboBox23.SelectedValue = NULN(SDT, 0, "a_did")
        ' A stored rate of 0 is shown as 1.
        If NULD(SDT, 0, "a_dkur") = 0.0 Then
            Tsayi1.TextBox1.Text = 1
        Else
            Tsayi1.TextBox1.Text = NULD(SDT, 0, "a_dkur")
        End If
        Label92.Text = Format(NULD(SDT, 0, "a_dtut"), "##,##0.#0")
        ' Any exception from the SelectedValue assignment is swallowed so the rest of the load
        ' continues.
        Try
            ComboBox10.SelectedValue = NULN(SDT, 0, "a_sipaltur")
        Catch ex As Exception

        End Try
        TextBox27.Text = NULA(SDT, 0, "a_fcari") : TextBox26.Text = NULA(SDT, 0, "a_fadres1") : TextBox25.Text = NULA(SDT, 0, "a_fadres2") : TextBox24.Text = NULA(SDT, 0, "a_fvno") : TextBox23.Text = NULA(SDT, 0, "a_fvda")
        TextBox31.Text = NULA(SDT, 0, "a_scari") : TextBox30.Text = NULA(SDT, 0, "a_sadres1") : TextBox29.Text = NULA(SDT, 0, "a_sadres2") : TextBox28.Text = NULA(SDT, 0, "a_svno") : TextBox22.Text = NULA(SDT, 0, "a_svda")
        K_ID.Text = NULA(SDT, 0, "a_id") : K_ID.Tag = K_ID.Text

        stok_fisi(GLTUR, GLID)

        KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red

        ' The Tag is "1" only while the selected tab changes, then goes back to "0".
        TabControl1.Tag = "1" : TabControl1.SelectedIndex = 1 : TabControl1.Tag = "0"
        GroupBox1.Visible = True : GroupBox2.Visible = False
        T_TOPLAM_HESAPLA()

        ' When PRM_Uyari equals XL_Evet, H_Islem turns red if at least one nots row exists for
        ' this type and id, and dim gray otherwise.
        If KUL.PRM_Uyari = XL_Evet Then

            SQLCOM = "SELECT a_tur, a_id, a_not"
            SQLCOM = SQLCOM + " FROM " & KUL.tper & "nots"
            SQLCOM = SQLCOM + " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            dteks = SQL_TABLO(SQLCOM)
            If dteks.Rows.Count > 0 Then
                H_Islem.BackColor = Color.Red
            Else
                H_Islem.BackColor = Color.DimGray
            End If

        End If

        ' This overrides the branch combo enabling done while filling fields, so a final record
        ' ends with the grid and the branch selection locked.
        If Kesin <> 0 Then
            XGrid1.GridView1.OptionsBehavior.Editable = False
            CB_IS_SUBE.Enabled = False
        Else
            XGrid1.GridView1.OptionsBehavior.Editable = True
            CB_IS_SUBE.Enabled = True
        End If
        ' KULLANICI_DE_YETKI runs after every enable and disable above, so any changes it makes
        ' are the ones that stay.
        KULLANICI_DE_YETKI()
        TextBox7.Focus()

    End Sub

    ''' <summary>
    ''' Returns True only when the INSERT succeeds. The early assignment from EKEVRAK makes every
    ''' early Exit Function, including the reserve and type-34 exits that do not set the result,
    ''' return False.
    ''' </summary>
    Public Function EVRAK_EKLE() As Boolean
        Dim SQLCOM As String = "" : Dim DT As New DataTable : Dim dtamb As New DataTable
        Dim FTuru As Long = 0 : Dim EKEVRAK As Boolean = False
        EVRAK_EKLE = EKEVRAK
        If Trim(TextBox7.Text) = "" Then

            SORU("Uyarı", "Belge numarası boş olamaz.", "T")
            TextBox7.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If
' The uniqueness loop re-runs this query after each IslemNoGetir(1) call. It reaches SONRA only
' when no sipmas row of this type has the code now in TextBox7.
SORGU:
        SQLCOM = "SELECT a_tur, a_kod"
        SQLCOM = SQLCOM + " FROM " & KUL.tper & "sipmas"
        SQLCOM = SQLCOM + " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & TirnakCiftle(TextBox7.Text) & "' ;"

        DT = SQL_TABLO(SQLCOM, "t", False, False, False)
        If DT.Rows.Count = 0 Then
            GoTo SONRA
        Else
            IslemNoGetir(1)
            GoTo SORGU
        End If
SONRA:
        ' The ids come from the Tags. An empty Tag gives Val 0 and is rejected.
        If Val(TextBox19.Tag) = 0.0 Then
            SORU("Uyarı", "Cari hesap hatalı yada eksik", "T")
            TextBox19.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If

        If Val(TextBox12.Tag) = 0.0 Then
            SORU("Uyarı", "Depo kodu hatalı yada eksik", "T")
            TextBox12.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If

        ' When the reserve option is "E", the reserve warehouse must differ from the main one
        ' (Tags 5 and 5 are rejected) and must exist in the ambar table.
        If ComboBox9.Text = "E" Then

            If Val(TextBox12.Tag) = Val(TextBox13.Tag) Then
                SORU("Uyarı", "Aynı Depoya Rezerve Yapılamaz.", "T")
                TextBox13.Focus()
                Exit Function
            End If


            SQLCOM = ""
            SQLCOM = "SELECT a_id, a_tip"
            SQLCOM = SQLCOM + " FROM " & KUL.tfrm & "ambar"
            SQLCOM = SQLCOM + " WHERE a_id = " & Val(TextBox13.Tag) & ""
            dtamb = SQL_TABLO(SQLCOM, "T", False, False, False)
            If dtamb.Rows.Count = 0 Then
                SORU("Uyarı", "Rezerve Çıkış Deposu Seçilmemiş. Sipariş Stoğa Yansıtılamaz.", "T")
                TextBox12.Focus()
                Exit Function
            End If

        End If
        If ComboBox7.Text = "E" Then

            ' A type 34 order cannot be posted to the customer account when ComboBox7 is "E".
            If Val(FTUR.Tag) = 34.0 Then
                MKUTU("Verilen Sipariş Cariye Yansıtılamaz", "T", "Uyarı")
                Exit Function
            End If

        End If

        FTuru = Val(FTUR.Tag)
        ' K_ID gets the new id before the INSERT runs, so it keeps that value even when the INSERT
        ' fails.
        K_ID.Text = TSAY.MAX_FIS_SIP(FTuru, 1, "")
        K_ID.Tag = K_ID.Text

        SQLCOM = ""
        ' The column list and the SELECT aliases must stay in the same order, because INSERT ...
        ' SELECT matches them by position. New records always start with a_bloke and a_kesin at 0,
        ' and with identical created and modified user, date and time.
        SQLCOM = "INSERT INTO " & KUL.tper & "sipmas"
        SQLCOM = SQLCOM + " (a_tur, a_id, a_fl_id, a_gelsip, a_kod, a_bno, a_ack, a_tarih, a_teslim, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, "
        SQLCOM = SQLCOM + " a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_is_odesek, a_is_sevsek, a_is_ambsek, a_is_naksek, a_cyansit, "
        SQLCOM = SQLCOM + " a_syansit, a_sube_id, a_sipaltur, a_cambar_id, a_did, a_dkur, a_dtut, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_scari, a_sadres1, a_sadres2, a_svno, a_svda) "
        SQLCOM = SQLCOM + " Select "
        SQLCOM = SQLCOM + " " & Val(FTUR.Tag) & " as a_tur,"
        SQLCOM = SQLCOM + " " & K_ID.Text & " as a_id,"
        SQLCOM = SQLCOM + " " & Val(L_FLISTE.Tag) & " as a_fl_id,"
        SQLCOM = SQLCOM + " " & DOGRU_YANLIS(CheckBox1.Checked) & " as a_gelsip,"
        SQLCOM = SQLCOM + " N'" & TirnakCiftle(TextBox7.Text) & "' as a_kod,"
        SQLCOM = SQLCOM + " N'" & TirnakCiftle(TextBox8.Text) & "' as a_bno,"
        SQLCOM = SQLCOM + " N'" & TirnakCiftle(TextBox9.Text) & "' as a_ack,"
        SQLCOM = SQLCOM + " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
        SQLCOM = SQLCOM + " N'" & TTAR.TR2UK(TextBox3.Text) & "' as a_teslim,"
        SQLCOM = SQLCOM + " " & Val(TextBox19.Tag) & " as a_cari_id,"
        SQLCOM = SQLCOM + " " & Val(TextBox12.Tag) & " as a_ambar_id,"
        ' Formatted totals pass through V_SIL before Val, because Val stops at the first character
        ' it cannot read: Val("1,234.50") alone returns 1.
        SQLCOM = SQLCOM + " " & Val(V_SIL(TextBox20.Text)) & " as a_giskonto,"
        SQLCOM = SQLCOM + " " & Val(V_SIL(Label17.Text)) & " as a_isktop,"
        SQLCOM = SQLCOM + " " & Val(V_SIL(Label12.Text)) & " as a_kdvtop,"
        SQLCOM = SQLCOM + " " & Val(V_SIL(Label5.Text)) & " as a_tuttop,"
        SQLCOM = SQLCOM + " " & KUL.KOD & " as a_cuser,"
        SQLCOM = SQLCOM + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        SQLCOM = SQLCOM + " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        SQLCOM = SQLCOM + " " & KUL.KOD & " as a_muser,"
        SQLCOM = SQLCOM + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        SQLCOM = SQLCOM + " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
        SQLCOM = SQLCOM + " 0 as a_bloke,"
        SQLCOM = SQLCOM + " 0 as a_kesin,"
        ' These four fields replace single quotes with spaces instead of doubling them, so a quote
        ' typed in them is stored as a space.
        SQLCOM = SQLCOM + " N'" & TextBox16.Text.Replace("'", " ") & "' as a_is_odesek,"
        SQLCOM = SQLCOM + " N'" & TextBox17.Text.Replace("'", " ") & "' as a_is_sevsek,"
        SQLCOM = SQLCOM + " N'" & TextBox18.Text.Replace("'", " ") & "' as a_is_ambsek,"
        SQLCOM = SQLCOM + " N'" & TextBox21.Text.Replace("'", " ") & "' as a_is_naksek, "
        SQLCOM = SQLCOM + " N'" & TirnakCiftle(ComboBox7.Text) & "' as a_cyansit, "
        SQLCOM = SQLCOM + " N'" & TirnakCiftle(ComboBox9.Text) & "' as a_syansit, "
        ' A branch value of 0 is written as NULL, not 0.
        If Val(CB_IS_SUBE.SelectedValue) = 0.0 Then
            SQLCOM = SQLCOM + "  Null As a_sube_id, "
        Else
            SQLCOM = SQLCOM + "  " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id, "
        End If

        SQLCOM = SQLCOM + "  " & Val(ComboBox10.SelectedValue) & " as a_sipaltur, "
        SQLCOM = SQLCOM + "  " & Val(TextBox13.Tag) & " as a_cambar_id ,"
        SQLCOM = SQLCOM + "  " & Val(ComboBox23.SelectedValue) & " as a_did, "
        ' The rate is taken from Tsayi1.D_Deger, while belge_duzelt loads it through
        ' Tsayi1.TextBox1.Text.
        SQLCOM = SQLCOM + "  " & Tsayi1.D_Deger & " as a_dkur , "
        SQLCOM = SQLCOM + "  " & Val(V_SIL(Label92.Text)) & " as a_dtut ,"
        SQLCOM = SQLCOM + "  N'" & TirnakCiftle(TextBox27.Text) & "' as a_fcari,"
        SQLCOM = SQLCOM + "  N'" & TirnakCiftle(TextBox26.Text) & "' as a_fadres1 ,"
        SQLCOM = SQLCOM + "  N'" & TirnakCiftle(TextBox25.Text) & "' as a_fadres2,"
        SQLCOM = SQLCOM + "  N'" & TirnakCiftle(TextBox24.Text) & "' as a_fvno,"
        SQLCOM = SQLCOM + "  N'" & TirnakCiftle(TextBox23.Text) & "' as a_fvda, "
        SQLCOM = SQLCOM + "  N'" & TirnakCiftle(TextBox31.Text) & "' as a_scari,"
        SQLCOM = SQLCOM + "  N'" & TirnakCiftle(TextBox30.Text) & "' as a_sadres1 ,"
        SQLCOM = SQLCOM + "  N'" & TirnakCiftle(TextBox29.Text) & "' as a_sadres2,"
        SQLCOM = SQLCOM + "  N'" & TirnakCiftle(TextBox28.Text) & "' as a_svno,"
        SQLCOM = SQLCOM + "  N'" & TirnakCiftle(TextBox22.Text) & "' as a_svda "

        ' On success the form is marked as an existing record and X_Belge_No_Duzelt runs with the
        ' order type. On failure the method only returns False.
        If SQL_KOS(SQLCOM, False) = True Then

            KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red
            X_Belge_No_Duzelt(CInt(Val(FTUR.Tag)), 0)
            EKEVRAK = True

        Else

            EKEVRAK = False

        End If

        EVRAK_EKLE = EKEVRAK

    End Function

    ''' <summary>
    ''' Returns "" for Nothing, otherwise doubles each single quote so the text fits inside an
    ''' N'...' literal: a'b becomes a''b.
    ''' </summary>
    Private Function TirnakCiftle(ByVal metin As String) As String
        If metin Is Nothing Then Return ""
        Return metin.Replace("'", "''")
    End Function

End Class
