' Loads a document's header from stkgmas into the IRSALIYE_AL form and writes it back.
' belge_duzelt takes a_tur and a_id from the grid's current row, locks the document, fills the
' header controls, sets which controls can be edited from a_kesin, and sets KKON to X_ESKI_KAYIT.
' belge_kaydet branches on KKON: a new record goes through EVRAK_EKLE, and any other record gets
' an UPDATE on stkgmas and then on stkgdet. K_ID.Text and FTUR.Tag carry the document key from
' loading to saving, and both methods call T_TOPLAM_HESAPLA.
Imports eyaz.eyazdll4

Partial Public Class IRSALIYE_AL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the new-record path succeeds or when both UPDATE statements succeed.
    ''' kesin is written as-is to a_kesin in both tables, and kesin = 1 also triggers the
    ''' duplicate-code loop.
    ''' </summary>
    Public Function belge_kaydet(ByVal kesin As Long) As Boolean
        Dim durum As Boolean = True
        Dim Kayit_Tablosu As New DataTable

        ' This is called before any label is read into the SQL below.
        T_TOPLAM_HESAPLA()

        ' Any KKON text other than X_YENI_KAYIT, such as the X_ESKI_KAYIT set by belge_duzelt,
        ' takes the UPDATE path.
        If KKON.Text = X_YENI_KAYIT Then
            If Not EVRAK_EKLE() Then
                durum = False
            End If
        Else

            Dim sql As String

            If kesin = 1 Then
                ' The query looks for another row with the same a_tur and a_kod but a different
                ' a_id. While one exists, IslemNoGetir(1) runs and the query repeats. The loop
                ' only exits when the query returns no rows.
                Do
                    sql = "SELECT a_tur, a_id, a_kod"
                    sql = sql + " FROM " + KUL.tper + "stkgmas"
                    ' Doubling each single quote keeps the text inside the N'...' literal.
                    sql = sql + " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & TextBox7.Text.Replace("'", "''") & "' AND a_id <> " & Val(K_ID.Text) & ";"
                    Kayit_Tablosu = SQL_TABLO(sql, "T", False, False, False)
                    If Kayit_Tablosu.Rows.Count > 0 Then
                        IslemNoGetir(1)
                    Else
                        Exit Do
                    End If
                Loop
            End If

            Label36.Text = Format(Val(V_SIL(Label5.Text)) / Tsayi1.D_Deger, "##,##0.#0")
            sql = ""
            sql = "Update " + KUL.tper + "stkgmas"
            sql = sql + " SET "
            sql = sql + " a_kod =  N'" + TextBox7.Text.Replace("'", "''") + "', "
            sql = sql + " a_bno =  N'" + TextBox8.Text.Replace("'", "''") + "', " 'belge no
            sql = sql + " a_ack =  N'" + TextBox9.Text.Replace("'", "''") + "', " 'acıklama
            sql = sql + " a_sipno =  N'" + TextBox6.Text.Replace("'", "''") + "', " 'sipariş no
            sql = sql + " a_fl_id    = " & Val(L_FLISTE.Tag) & ", "
            sql = sql + " a_cari_id  = " & Val(TextBox19.Tag) & ", "
            sql = sql + " a_ambar_id = " & Val(TextBox12.Tag) & ", "
            sql = sql + " a_oplan_id = " & 0 & ", "
            sql = sql + " a_tarih    = N'" + TTAR.TR2UK(TextBox5.Text) + "', "
            sql = sql + " a_did  = " & Val(ComboBox6.SelectedValue) & ", " 'doviz
            sql = sql + " a_dkur = " & Tsayi1.D_Deger & ", "
            sql = sql + " a_dtut = " & Val(V_SIL(Label36.Text)) & ", "
            sql = sql + " a_kalisktop = " & Val(V_SIL(Label25.Text)) & ", "
            sql = sql + " a_fcari = N'" + TextBox27.Text.Replace("'", "''") + "',"
            sql = sql + " a_fadres1 = N'" + TextBox26.Text.Replace("'", "''") + "',"
            sql = sql + " a_fadres2 = N'" + TextBox25.Text.Replace("'", "''") + "',"
            sql = sql + " a_fvno = N'" + TextBox24.Text.Replace("'", "''") + "',"
            sql = sql + " a_fvda = N'" + TextBox23.Text.Replace("'", "''") + "',"
            sql = sql + " a_kdvyuv    = " & Val(V_SIL(KDVT_YUV.Text)) & ", " ''  bu deger kdv yüzdesi
            sql = sql + " a_kdvtevora = " & Val(V_SIL(KDVT_OR.Text)) & ", " '' bu deger kdv orani
            sql = sql + " a_kdvtevtut = " & Val(V_SIL(KDVT_TUT.Text)) & ", " '' bu deger kdv degeri
            sql = sql + " a_otvtop    = " & Val(V_SIL(Label51.Text)) & ", "
            ' A selected value of 0, or one Val cannot parse, stores NULL instead of 0 for
            ' a_sube_id. The same rule is repeated for the detail table.
            If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                sql = sql + " a_sube_id =  Null , "
            Else
                sql = sql + " a_sube_id =  " & Val(CB_IS_SUBE.SelectedValue) & " , "
            End If
            sql = sql + " a_isktop = " & Val(V_SIL(Label17.Text)) & ", "
            sql = sql + " a_kdvtop = " & Val(V_SIL(Label12.Text)) & ", "
            sql = sql + " a_tuttop = " & Val(V_SIL(Label5.Text)) & ", "
            sql = sql + " a_muser = " & Val(KUL.KOD) & ", "
            sql = sql + " a_kesin = " & kesin & ", "
            sql = sql + " a_mdate = N'" + TTAR.TR2UK(Date.Now.ToShortDateString) + "', "
            sql = sql + " a_mtime = N'" + Date.Now.ToShortTimeString + "'"
            ' Only the one master row whose a_tur and a_id match FTUR.Tag and K_ID.Text is
            ' updated.
            sql = sql + " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""

            ' The detail update runs only after the master update succeeds, so a failed master
            ' update leaves stkgdet untouched.
            If SQL_KOS(sql) Then
                durum = True

                sql = ""
                ' Every stkgdet row of this document is given the same cari, sube, kesin and tarih
                ' as the master, keeping the two tables aligned.
                sql = "Update " + KUL.tper + "stkgdet"
                sql = sql + " SET "
                sql = sql + " a_cari_id = " & Val(TextBox19.Tag) & ", "
                If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                    sql = sql + " a_sube_id =  Null , "
                Else
                    sql = sql + " a_sube_id =  " & Val(CB_IS_SUBE.SelectedValue) & " , "
                End If
                sql = sql + " a_kesin = " & kesin & ", "
                sql = sql + " a_tarih = N'" + TTAR.TR2UK(TextBox5.Text) + "' "
                sql = sql + " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
                If SQL_KOS(sql, False) Then
                    durum = True
                Else
                    durum = False
                End If

            Else
                durum = False
            End If
        End If
        Return durum
    End Function

    ''' <summary>
    ''' Loads the record selected in DGV1 into the form for editing. The method exits early when
    ''' nothing is selected, the record is missing, or the lock cannot be taken.
    ''' </summary>
    Public Sub belge_duzelt()
        Dim sql As String
        Dim KAYIT_TABLOSU As New DataTable
        Dim KAYIT_TABLOSU2 As New DataTable
        Dim FATURA_TABLOSU As New DataTable

        ' stok_fisi is called here with -1, -1 before anything is read, and again at the end with
        ' the real fisTur and fid.
        stok_fisi(-1, -1)

        Dim i As Integer
        Dim fisTur As Long
        Dim fid As Long
        Dim fesk As Long

        Try
            ' A missing current cell throws, which falls into the Catch and shows the "not
            ' selected" warning. A non-numeric cell gives 0 through Val.
            fisTur = Val(Trim(DGV1.Item("a_tur", DGV1.CurrentCell.RowIndex).Value))
            fid = Val(Trim(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))

            sql = "" 'Fiş kaydı düzeltilirken"
            sql = "SELECT a_tur, a_id, a_kesin"
            sql = sql + " FROM " + KUL.tper + "stkgmas"
            sql = sql + " WHERE (a_tur = " & fisTur & ") AND (a_id = " & fid & ")"
            KAYIT_TABLOSU2 = SQL_TABLO(sql)

            If KAYIT_TABLOSU2.Rows.Count > 0 Then
                ' a_kesin drives both the button texts and the editability later in this method.
                fesk = NULN(KAYIT_TABLOSU2, 0, "a_kesin")
            Else
                SORU("Uyarı", "Düzeltilmek istenilen kayıt bulunamadı. Başka bir kullanıcı silmiş olabilir.", "T")
                TextBox1.Focus()
                Exit Sub
            End If

            K_ID.Text = fid.ToString
            K_ID.Tag = K_ID.Text
        Catch ex As Exception
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End Try

        ' A zero type or id stops here silently, without a message.
        If fisTur = 0 Or fid = 0 Then Exit Sub

        If fid <> 0 Then
            ' The lock is checked before it is taken. If the lock is held elsewhere, the user is
            ' warned. If Belge_Kilitle returns False, the method leaves without a message and
            ' before any control is filled.
            If Belge_Kilitli_mi("IRSALIYE", fisTur, fid, 0) Then
                SORU("Uyarı", "Belge başka bir kullanıcı tarafından kullanılıyor.", "T")
                TextBox1.Focus()
                Exit Sub
            Else
                If Belge_Kilitle("IRSALIYE", fisTur, fid, 0) = False Then
                    TextBox1.Focus()
                    Exit Sub
                End If
            End If
        End If

        ' A nonzero a_kesin shows XL_ONAYIPTAL and disables the cari, ambar and code inputs. Zero
        ' shows XL_ONAYLA and enables them.
        If fesk <> 0 Then
            BFis_Kaydet.Text = XL_ONAYIPTAL
            Button7.Enabled = False
            TextBox20.Enabled = False
            TextBox19.Enabled = False
            Button14.Enabled = False
            TextBox12.Enabled = False
            Button12.Enabled = False
            TextBox7.ReadOnly = True
            Button10.Enabled = False
        Else
            BFis_Kaydet.Text = XL_ONAYLA
            Button7.Enabled = True
            TextBox20.Enabled = True
            TextBox19.Enabled = True
            Button14.Enabled = True
            TextBox12.Enabled = True
            Button12.Enabled = True
            TextBox7.ReadOnly = False
            Button10.Enabled = True
        End If

        sql = "SELECT a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_giskonto, a_kdvtevora, a_kdvtevtut, a_otvtop, a_kdvyuv, a_sipno"
        sql = sql + " , a_kalisktop , a_did, a_dtut, a_dkur, a_sube_id, a_fl_id, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda"
        sql = sql + " FROM " + KUL.tper + "stkgmas"
        sql = sql + " WHERE a_tur = " & fisTur & " AND a_id = " & fid & ""
        KAYIT_TABLOSU = SQL_TABLO(sql, "T", False, False, False)

        If KAYIT_TABLOSU.Rows.Count <> 0 Then
            ' FTUR shows the a_adi that VT_BILGI returns from the maxid table for this a_tur. The
            ' raw type goes into FTUR.Tag, which belge_kaydet uses in its WHERE clauses.
            FTUR.Text = VT_BILGI(KUL.tper + "maxid", "a_id", "a_adi", Val(Trim(NULA(KAYIT_TABLOSU, 0, "a_tur").ToString)))
            FTUR.Tag = fisTur
            CB_IS_SUBE.Enabled = True

            CB_IS_SUBE.SelectedValue = NULN(KAYIT_TABLOSU, 0, "a_sube_id")

            L_FLISTE.Tag = NULN(KAYIT_TABLOSU, 0, "a_fl_id")
            L_FLISTE.Text = VT_BILGI(KUL.tfrm + "flistem", "a_id", "a_adi", NULN(KAYIT_TABLOSU, 0, "a_fl_id"))

            TextBox5.Text = TTAR.KTAR(Trim(NULA(KAYIT_TABLOSU, 0, "a_tarih").ToString))
            TextBox6.Text = Trim(NULA(KAYIT_TABLOSU, 0, "a_sipno"))

            TextBox7.Text = Trim(NULA(KAYIT_TABLOSU, 0, "a_kod").ToString)
            TextBox8.Text = Trim(NULA(KAYIT_TABLOSU, 0, "a_bno").ToString)
            TextBox9.Text = Trim(NULA(KAYIT_TABLOSU, 0, "a_ack").ToString)

            TextBox19.Tag = Trim(NULA(KAYIT_TABLOSU, 0, "a_cari_id").ToString) 'cari id
            TextBox19.Text = VT_BILGI(KUL.tfrm + "cari", "a_id", "a_kod", Val(TextBox19.Tag)) 'cari kodu
            Label27.Text = VT_BILGI(KUL.tfrm + "cari", "a_id", "a_adi", Val(TextBox19.Tag)) 'cari ismi

            TextBox12.Tag = Trim(NULA(KAYIT_TABLOSU, 0, "a_ambar_id").ToString)
            TextBox12.Text = VT_BILGI(KUL.tfrm + "ambar", "a_id", "a_kod", Val(TextBox12.Tag))
            Label21.Text = VT_BILGI(KUL.tfrm + "ambar", "a_id", "a_adi", Val(TextBox12.Tag))
            Label51.Text = Format(NULD(KAYIT_TABLOSU, 0, "a_otvtop"), "##,##0.#0######")
            Label25.Text = Format(NULD(KAYIT_TABLOSU, 0, "a_kalisktop"), "##,##0.#0######")

            ComboBox6.Text = VT_BILGI("tbl_doviz", "a_id", "a_kod", NULN(KAYIT_TABLOSU, 0, "a_did"))
            ' A stored rate of 0 is shown as 1. For example, a_dkur = 0 puts "1" in
            ' Tsayi1.TextBox1.
            If NULD(KAYIT_TABLOSU, 0, "a_dkur") = 0 Then
                Tsayi1.TextBox1.Text = 1
            Else
                Tsayi1.TextBox1.Text = NULD(KAYIT_TABLOSU, 0, "a_dkur")
            End If

            Label36.Text = Format(NULD(KAYIT_TABLOSU, 0, "a_dtut"), "##,##0.#0######")

            KDVT_YUV.Text = NULD(KAYIT_TABLOSU, 0, "a_kdvyuv")
            KDVT_OR.Text = NULD(KAYIT_TABLOSU, 0, "a_kdvtevora")
            KDVT_TUT.Text = Format(NULD(KAYIT_TABLOSU, 0, "a_kdvtevtut"), "##,##0.#0######")

            ' Mid cuts these texts to 100 or 50 characters; shorter values are kept unchanged.
            TextBox27.Text = Mid(NULA(KAYIT_TABLOSU, 0, "a_fcari"), 1, 100)
            TextBox26.Text = Mid(NULA(KAYIT_TABLOSU, 0, "a_fadres1"), 1, 100)
            TextBox25.Text = Mid(NULA(KAYIT_TABLOSU, 0, "a_fadres2"), 1, 100)
            TextBox24.Text = Mid(NULA(KAYIT_TABLOSU, 0, "a_fvno"), 1, 50)
            TextBox23.Text = Mid(NULA(KAYIT_TABLOSU, 0, "a_fvda"), 1, 50)

            K_ID.Text = Trim(NULA(KAYIT_TABLOSU, 0, "a_id").ToString)
            K_ID.Tag = K_ID.Text

            ' This runs only after the header and K_ID are filled, passing the same key that was
            ' read from the grid.
            stok_fisi(fisTur, fid)

            sql = "" 'Fatura fişleri bilgisi alımı
            ' The query starts from the stkhdet rows of this document whose a_fattur differs from
            ' its own type. It follows their a_fattur and a_fatid back into stkgmas and returns
            ' each distinct a_bno once.
            sql = "SELECT  StkCMas.a_bno"
            sql = sql + " FROM "
            sql = sql + " " + KUL.tper + "stkgmas AS StkCMas INNER JOIN"
            sql = sql + " ( SELECT stkhdet.a_tur, stkhdet.a_id, stkhdet.a_fattur, stkhdet.a_fatid, stkhmas.a_kod, stkhmas.a_bno"
            sql = sql + " FROM "
            sql = sql + " " + KUL.tper + "stkhdet AS stkhdet INNER JOIN"
            sql = sql + " " + KUL.tper + "stkhmas AS stkhmas ON stkhdet.a_tur = stkhmas.a_tur AND stkhdet.a_id = stkhmas.a_id"
            sql = sql + " WHERE "
            sql = sql + " (stkhdet.a_tur = " & fisTur & ") "
            sql = sql + " AND (stkhdet.a_id = " & fid & ") "
            sql = sql + " AND (stkhdet.a_fattur <> " & fisTur & ") ) AS derivedtbl_1 ON StkCMas.a_tur = derivedtbl_1.a_fattur AND "
            sql = sql + " StkCMas.a_id = derivedtbl_1.a_fatid"
            sql = sql + " GROUP BY StkCMas.a_bno"
            FATURA_TABLOSU = SQL_TABLO(sql, "T", False, False, False)

            TextBox3.Text = ""
            ' The numbers are joined with commas and no trailing comma. For example, three rows A,
            ' B and C give "A,B,C", and no rows leave the box empty.
            For i = 0 To FATURA_TABLOSU.Rows.Count - 1
                TextBox3.Text = TextBox3.Text + NULA(FATURA_TABLOSU, i, "a_bno")
                If i <> FATURA_TABLOSU.Rows.Count - 1 Then
                    TextBox3.Text = TextBox3.Text + ","
                End If
            Next
        End If

        ' This value sends the next belge_kaydet call down the UPDATE path.
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red


        TabControl1.SelectedTab = TabControl1.TabPages(1)
        GroupBox1.Visible = True
        GroupBox2.Visible = False

        ' This is called again because the header and lines have been reloaded since the start of
        ' the method.
        T_TOPLAM_HESAPLA()

        ' This overrides the unconditional enable of CB_IS_SUBE done while loading. With a nonzero
        ' a_kesin, the grid and the branch combo end up locked.
        If fesk <> 0 Then
            XGrid1.GridView1.OptionsBehavior.Editable = False
            CB_IS_SUBE.Enabled = False
        Else
            XGrid1.GridView1.OptionsBehavior.Editable = True
            CB_IS_SUBE.Enabled = True
        End If

        Dim kp As New Kul_Param
        ' ComboBox4 is taken from the user's "ALIRS_Yazdir" parameter when one is found. Any
        ' exception while reading a_4sdeger is ignored, and the combo stays as it was.
        If kp.Bul(Val(KUL.KOD), "ALIRS_Yazdir") = True Then
            Try
                ComboBox4.Text = kp.Veri.a_4sdeger

            Catch ex As Exception

            End Try
        End If

        ' This runs after every enable and disable above, so whatever it sets is not overwritten
        ' by this method.
        KULLANICI_DE_YETKI()

        ' The code box ends read-only even when a_kesin is 0, overriding the earlier ReadOnly =
        ' False.
        TextBox7.Focus() : TextBox7.ReadOnly = True
    End Sub

End Class
