' Reopens a saved record, picked by its type and id in the DGV1 list, in the entry form so it can
' be corrected, and defines the columns of the form's line table. belge_duzelt first empties that
' line table and checks that the header still exists in the database. It then locks the document
' under the "FATURA" key, fills the header controls from the header row joined to its account, and
' reloads the lines through stok_fisi. The a_kesin flag on the header decides whether the form
' opens editable or mostly read-only. Grid2_Olustur builds the columns of the shared table, and it
' can run only once per table because DataTable rejects duplicate column names.
Imports eyaz.eyazdll4
Imports System.Data.OleDb
Imports System.Math
Imports DevExpress.XtraSplashScreen
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab

Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every early exit comes before the lock is taken, so a record that was not found or not
    ''' selected never holds a lock.
    ''' </summary>
    Sub belge_duzelt()
        Dim sql_ifade As String = ""
        ' This local tablo hides the form-level field of the same name, which is why the
        ' line-table clear below is written as Me.tablo.
        Dim tablo As New DataTable
        Dim dtablo As DataTable
        Dim tur As Int64 = 0
        Dim iid As Int64 = 0
        Dim iidd As Int64 = 0
        ' The line table and the stok_fisi view are emptied before any check, so on every exit
        ' path the form is left without the previous record's lines.
        Me.tablo.Rows.Clear()
        stok_fisi(-1, -1)

        Try
            ' If the grid has no current cell, CurrentCell is Nothing, the access throws, and the
            ' Catch shows the "not selected" warning. Val turns an empty or non-numeric cell into
            ' 0.
            tur = Val(Trim(DGV1.Item("a_tur", DGV1.CurrentCell.RowIndex).Value))
            iid = Val(Trim(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))

            'kayt esksimi flagini almalyz
            sql_ifade = ""
            ' The header is read again from the database rather than trusted from the grid,
            ' because another user may have deleted it since the list was loaded. Its a_kesin
            ' value is kept in iidd and drives the read-only mode further down.
            sql_ifade = "SELECT a_tur, a_id, a_kesin"
            sql_ifade &= " FROM " & KUL.tper & "stkcmas"
            sql_ifade &= " WHERE (a_tur = " & tur & ") AND (a_id = " & iid & ")"
            dtablo = SQL_TABLO(sql_ifade)
            If dtablo.Rows.Count > 0 Then
                iidd = NULN(dtablo, 0, "a_kesin")
            Else
                SORU("Uyarı", "Düzeltilmek istenilen kayıt bulunamadı. Başka bir kullanıcı silmiş olabilir.", "T")
                TbTarih1.TextBox1.Focus()
                Exit Sub
            End If

            K_ID.Text = iid.ToString
            K_ID.Tag = K_ID.Text
        Catch ex As Exception
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            TbTarih1.TextBox1.Focus()
            Exit Sub
        End Try

        ' Locking is skipped for id 0. An existing lock held by someone else aborts with a
        ' warning. A failed Belge_Kilitle aborts without a message here and only returns focus to
        ' the date box.
        If iid <> 0 Then
            If Belge_Kilitli_mi("FATURA", tur, iid, 0) Then
                SORU("Uyarı", "Belge başka bir kullanıcı tarafından kullanılıyor.", "T")
                TbTarih1.TextBox1.Focus()
                Exit Sub
            End If

            If Not Belge_Kilitle("FATURA", tur, iid, 0) Then
                TbTarih1.TextBox1.Focus()
                Exit Sub
            End If
        End If

        ' Both branches set every control explicitly, because the form may still show the enable
        ' state of a previously loaded record. A nonzero a_kesin swaps the save button text to
        ' XL_ONAYIPTAL and locks the header inputs.
        If iidd <> 0 Then
            BFis_Kaydet.Text = XL_ONAYIPTAL
            Button7.Enabled = False
            TextBox20.Enabled = False
            TextBox19.Enabled = False
            TextBox8.Enabled = False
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
            TextBox8.Enabled = True
            Button14.Enabled = True
            TextBox12.Enabled = True
            Button12.Enabled = True
            TextBox7.ReadOnly = False
            Button10.Enabled = True
        End If
        sql_ifade = ""
        sql_ifade = "SELECT sc.a_tur, sc.a_id, sc.a_kod, sc.a_bno, sc.a_ack, sc.a_adresid, sc.a_tarih, sc.a_cari_id, sc.a_ambar_id, sc.a_oplan_id, sc.a_isktop, sc.a_kdvtop, sc.a_tuttop, sc."
        sql_ifade &= " a_cuser, sc.a_cdate, sc.a_ctime, sc.a_muser, sc.a_mdate, sc.a_mtime, sc.a_bloke, sc.a_kesin, sc.a_fcari, sc.a_fadres1, sc.a_fadres2, sc.a_fvno, sc.a_fvda, sc.a_ka, sc."
        sql_ifade &= " a_irsaliye, sc.a_irsaliyetar, sc.a_vadetarihi, sc.a_fattur, sc.a_katur, sc.a_kayer, sc.a_taksay, sc.a_dkatur, sc.a_dkayer, sc.a_dtaksay, sc.a_harpuan, sc."
        sql_ifade &= " a_komtut, sc.a_giskonto, sc.a_kdvtevora, sc.a_kdvtevtut, sc.a_otvtop, sc.a_kdvyuv, sc."
        sql_ifade &= " a_kalisktop , sc.a_did, sc.a_dtut, sc.a_dkur, sc.a_sube_id, sc.a_fl_id , sc.a_efat, sc.a_yurtdisi  "

        sql_ifade &= " FROM " & KUL.tper & "stkcmas AS sc"
        ' Because of the INNER JOIN, a header whose account row is missing returns no rows. The
        ' fill block is then skipped, yet the form still switches to old-record mode below.
        sql_ifade &= " INNER JOIN " & KUL.tfrm & "cari AS c ON  sc.a_cari_id = c.a_id"

        sql_ifade &= " WHERE sc.a_tur = " & tur & " AND sc.a_id = " & iid
        tablo = SQL_TABLO(sql_ifade, "T", False, False, False)


        If tablo.Rows.Count <> 0 Then
            'ihracat kurum disi ise gerckesme oldugumuzda sdece okuma olacak ve uyariyoruz
            CB_ihracat.Enabled = True
            If NULN(tablo, 0, "a_yurtdisi") = 0 Then
                CB_ihracat.Checked = False
            Else
                CB_ihracat.Checked = True
            End If
            CB_ihracat.Enabled = False


            ' The text comes from the maxid name lookup for the type, while Tag keeps the numeric
            ' type that the notes query later reads.
            FTUR.Text = VT_BILGI(KUL.tper & "maxid", "a_id", "a_adi", NULN(tablo, 0, "a_tur"))
            FTUR.Tag = tur
            CB_IS_SUBE.Enabled = True
            ' The branch combo is enabled here so its value can be set. Its final enabled state is
            ' decided after T_TOPLAM_HESAPLA from a_kesin.
            CB_IS_SUBE.SelectedValue = NULN(tablo, 0, "a_sube_id")
            L_FLISTE.Tag = NULN(tablo, 0, "a_fl_id")
            L_FLISTE.Text = VT_BILGI(KUL.tfrm & "flistem", "a_id", "a_adi", NULN(tablo, 0, "a_fl_id"))
            TextBox3.Text = Trim(NULA(tablo, 0, "a_irsaliye"))
            ' The invoice and due dates pass through TTAR.KTAR and then tarih_mi, while the
            ' document date at a_tarih gets only TTAR.KTAR.
            TextBox6.Text = TTAR.KTAR(Trim(NULA(tablo, 0, "a_irsaliyetar")))
            TextBox6.Text = tarih_mi(TextBox6)
            TextBox24.Text = TTAR.KTAR(Trim(NULA(tablo, 0, "a_vadetarihi")))
            TextBox24.Text = tarih_mi(TextBox24)
            TextBox5.Text = TTAR.KTAR(Trim(NULA(tablo, 0, "a_tarih")))
            TextBox7.Text = Trim(NULA(tablo, 0, "a_kod"))
            TextBox8.Text = Trim(NULA(tablo, 0, "a_bno"))
            TextBox9.Text = Trim(NULA(tablo, 0, "a_ack"))
            TextBox19.Tag = Trim(NULA(tablo, 0, "a_cari_id"))
            TextBox19.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", Val(TextBox19.Tag))
            Label27.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", Val(TextBox19.Tag))
            ' The stored address id is parked in Tag before Cari_Adres refills the address list
            ' for the account. The selection is wrapped in Try, so an id that is not in the new
            ' list leaves the selection unchanged.
            ADRES_SEVK.Tag = NULN(tablo, 0, "a_adresid")
            Cari_Adres(Val(TextBox19.Tag))
            Try
                ADRES_SEVK.SelectedValue = Val(ADRES_SEVK.Tag)
            Catch ex As Exception
            End Try
            TextBox12.Tag = Trim(NULA(tablo, 0, "a_ambar_id"))
            TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", Val(TextBox12.Tag))
            Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Val(TextBox12.Tag))

            Label94.Text = Format(NULD(tablo, 0, "a_kalisktop"), "##,##0.#0######")


            ComboBox23.Text = VT_BILGI("tbl_doviz", "a_id", "a_kod", NULN(tablo, 0, "a_did"))
            ' A stored exchange rate of 0 is shown as 1. Any other value is shown as stored.
            If NULD(tablo, 0, "a_dkur") = 0 Then
                Tsayi1.TextBox1.Text = 1
            Else
                Tsayi1.TextBox1.Text = NULD(tablo, 0, "a_dkur")
            End If

            Label92.Text = Format(NULD(tablo, 0, "a_dtut"), "##,##0.#0######")

            TextBox15.Text = Trim(NULA(tablo, 0, "a_fcari"))
            TextBox16.Text = Trim(NULA(tablo, 0, "a_fadres1"))
            TextBox17.Text = Trim(NULA(tablo, 0, "a_fadres2"))
            TextBox18.Text = Trim(NULA(tablo, 0, "a_fvno"))
            TextBox21.Text = Trim(NULA(tablo, 0, "a_fvda"))

            Label51.Text = Format(NULD(tablo, 0, "a_otvtop"), "##,##0.#0######")
            KDVT_YUV.Text = NULD(tablo, 0, "a_kdvyuv")
            KDVT_OR.Text = NULD(tablo, 0, "a_kdvtevora")
            KDVT_TUT.Text = Format(NULD(tablo, 0, "a_kdvtevtut"), "##,##0.#0######")
            Label97.Text = Format(NULD(tablo, 0, "a_kdvtevtut"), "##,##0.#0######")

            TbSaat3.Deger_Ata(NULA(tablo, 0, "a_mtime"))
            Lbl_Limit.Text = Format(Me.Risk_Limiti_Hesapla(Val(Me.TextBox19.Tag)), "##,###.#0")

            ComboBox8.Text = Trim(NULA(tablo, 0, "a_fattur"))
            ' ComboBox6 mirrors ComboBox8 by index. If the stored a_fattur text is not among
            ' ComboBox8's items, both end up at index -1.
            ComboBox6.SelectedIndex = ComboBox8.SelectedIndex
            K_ID.Text = Trim(NULA(tablo, 0, "a_id"))
            K_ID.Tag = K_ID.Text
            stok_fisi(tur, iid)
        End If
        ' These steps run even when no header row was returned. The marker and the tab switch
        ' always put the form into old-record mode.
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        ' TAB_IZIN is raised only for the duration of this programmatic tab change and lowered
        ' right after it.
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        TAB_IZIN = False
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        ' Totals are recalculated only after stok_fisi has reloaded the lines.
        T_TOPLAM_HESAPLA()

        ' A nonzero a_kesin makes the line grid and the branch combo read-only. Otherwise both are
        ' made editable again.
        If iidd <> 0 Then
            Me.XGrid1.GridView1.OptionsBehavior.Editable = False
            CB_IS_SUBE.Enabled = False
        Else
            Me.XGrid1.GridView1.OptionsBehavior.Editable = True
            CB_IS_SUBE.Enabled = True
        End If

        ' The notes button turns red when at least one nots row exists for this type and id. This
        ' check runs only while the user's warning option equals XL_Evet.
        If KUL.PRM_Uyari = XL_Evet Then
            sql_ifade = "SELECT a_tur, a_id, a_not"
            sql_ifade &= " FROM " & KUL.tper & "nots"
            sql_ifade &= " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            dtablo = SQL_TABLO(sql_ifade)
            If dtablo.Rows.Count > 0 Then
                H_Islem.BackColor = Color.Red
            Else
                H_Islem.BackColor = Color.DimGray
            End If
        End If

        ' Focus goes to the code box and then it is made read-only, so the code of an existing
        ' record cannot be retyped.
        TextBox7.Focus()
        TextBox7.ReadOnly = True

        Dim param As New Kul_Param
        ' The print choice is restored from the user's SATFAT_Yazdir parameter. A failure to
        ' assign it is ignored.
        If param.Bul(Val(KUL.KOD), "SATFAT_Yazdir") Then
            Try
                ComboBox13.Text = param.Veri.a_4sdeger
            Catch ex As Exception
            End Try
        End If

        ' Both values come from the selected list row. The button turns bold red only when they
        ' are equal and nonzero. For example, 100 and 100 gives red, 0 and 0 gives black, and 100
        ' and 40 gives black.
        If NULD(DGV1, DGV1.X_Secili_Satir, "a_tuttop") = NULD(DGV1, DGV1.X_Secili_Satir, "a_tahtut") Then
            If Not NULD(DGV1, DGV1.X_Secili_Satir, "a_tahtut") = 0 Then
                SimpleButton2.ForeColor = Color.Red
                SimpleButton2.Appearance.Font = New Font("Microsoft Sans Serif", 9.75, FontStyle.Bold, GraphicsUnit.Point, CType(162, Byte))
            Else
                SimpleButton2.ForeColor = Color.Black
                SimpleButton2.Appearance.Font = New Font("Microsoft Sans Serif", 8.25)
            End If
        Else
            SimpleButton2.ForeColor = Color.Black
            SimpleButton2.Appearance.Font = New Font("Microsoft Sans Serif", 8.25)
        End If
        ' This runs after every enable and read-only setting above.
        KULLANICI_DE_YETKI()
    End Sub

    ''' <summary>
    ''' Adds the column schema to the form-level line table that belge_duzelt clears. A second call
    ''' on the same table throws, because each name is added again.
    ''' </summary>
    Sub Grid2_Olustur()
        Dim ts(37) As DataGridTextBoxColumn

        ' a_tur and a_id are Int32 here, while belge_duzelt carries the same values as Int64.
        tablo.Columns.Add("a_tur", GetType(Int32))
        tablo.Columns.Add("a_id", GetType(Int32))
        tablo.Columns.Add("bos", GetType(String))
        tablo.Columns.Add("bos1", GetType(String))
        tablo.Columns.Add("sira", GetType(String))
        tablo.Columns.Add("sirano", GetType(Int32))
        tablo.Columns.Add("sid", GetType(String))
        tablo.Columns.Add("skod", GetType(String))
        tablo.Columns.Add("sadi", GetType(String))
        tablo.Columns.Add("smik", GetType(Double))
        tablo.Columns.Add("sbrm", GetType(String))
        tablo.Columns.Add("sfiyat", GetType(Double))
        tablo.Columns.Add("skdvo", GetType(Double))
        tablo.Columns.Add("sisko", GetType(Double))
        tablo.Columns.Add("sisko1", GetType(Double))
        tablo.Columns.Add("sisko2", GetType(Double))
        tablo.Columns.Add("sisko3", GetType(Double))
        tablo.Columns.Add("sisko4", GetType(Double))
        tablo.Columns.Add("sisko5", GetType(Double))

        tablo.Columns.Add("sack", GetType(String))
        tablo.Columns.Add("stutar", GetType(Double))
        tablo.Columns.Add("sisktut", GetType(Double))
        tablo.Columns.Add("skdvtut", GetType(Double))

        tablo.Columns.Add("S", GetType(String))
        tablo.Columns.Add("sdovtur", GetType(Int32))
        tablo.Columns.Add("sdovtut", GetType(Double))
        tablo.Columns.Add("sdovkur", GetType(Double))

        ' itur and ino are typed Double, not integer.
        tablo.Columns.Add("itur", GetType(Double))
        tablo.Columns.Add("ino", GetType(Double))

        tablo.Columns.Add("tut_kdv", GetType(Double))
        tablo.Columns.Add("tut_isk", GetType(Double))
        tablo.Columns.Add("tut_top", GetType(Double))

        tablo.Columns.Add("otvy", GetType(Double))
        tablo.Columns.Add("otvt", GetType(Double))
        tablo.Columns.Add("oivy", GetType(Double))
        tablo.Columns.Add("oivt", GetType(Double))
        tablo.Columns.Add("per_id", GetType(Double))
        tablo.Columns.Add("per_ad", GetType(String))
        tablo.Columns.Add("indirim", GetType(Double))
        tablo.Columns.Add("masraf", GetType(Double))
        tablo.Columns.Add("sstur", GetType(String))
        tablo.Columns.Add("sidnew", GetType(String))
        tablo.Columns.Add("sabirim", GetType(String))

        tablo.Columns.Add("sbrmcarp", GetType(Double))
        tablo.Columns.Add("sbrmmik", GetType(Double))
        tablo.Columns.Add("sbrmfiy", GetType(Double))

        tablo.Columns.Add("a_sipdur", GetType(String))

        tablo.Columns.Add("a_ambar_adi", GetType(String))
        tablo.Columns.Add("a_ambar_id", GetType(Int32))
        tablo.Columns.Add("a_indirim", GetType(Double))
        tablo.Columns.Add("a_gsisko", GetType(Double))
        tablo.Columns.Add("a_gsiskt", GetType(Double))

        tablo.Columns.Add("sdovadi", GetType(String))

        tablo.Columns.Add("sdovtutharic", GetType(Double))
        tablo.Columns.Add("a_fatfiyat", GetType(Double))
        tablo.Columns.Add("a_reftip", GetType(String))

        'MM-SEV
        tablo.Columns.Add("MMSEV", GetType(Int32))
        tablo.Columns.Add("a_selo", GetType(Int32))
        tablo.Columns.Add("a_otvturu", GetType(String))
        tablo.Columns.Add("sopsgun", GetType(Int32))


        tablo.Columns.Add("sbrmfykdv", GetType(Double))


        tablo.Columns.Add("a_reftur", GetType(String))

    End Sub

End Class
