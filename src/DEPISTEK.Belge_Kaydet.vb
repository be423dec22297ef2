' Saves and loads the header records of inter-depot transfer documents in the depistmas table,
' reads their stock lines from depistdet, and fills the search list on the first tab. belge_duzelt
' takes the row selected in DGV1, locks it, copies its header into the edit controls, loads its
' lines through stok_fisi and sets KKON to the existing-record marker. belge_kaydet reads that
' marker: a new document is inserted through EVRAK_EKLE, and an existing one is validated and
' updated in place. The methods share state through form controls: K_ID holds the current document
' id, FTUR.Tag holds the document type, Button7.Enabled tells whether the document is confirmed,
' and Label5 holds the total.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTreeList.Columns
Partial Public Class DEPISTEK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewrites the editable header fields and the total of the current document (K_ID) with the
    ''' same SET list as belge_kaydet, but leaves a_kulonay as it is and runs no validation. If
    ''' SQL_KOS reports failure the method just returns, without a message.
    ''' </summary>
    Public Sub belge_toplam()
        Dim Sorgu As String = ""

        Sorgu = ""
        ' Table names take the user-specific prefix KUL.tper; every text value below is doubled on
        ' single quotes and sent as an N'' Unicode literal.
        Sorgu = "Update " & eyaz.eyazdll4.KUL.tper & "depistmas"
        Sorgu = Sorgu & " SET "
        Sorgu = Sorgu & " a_kod      =  N'" & Replace(TextBox7.Text, "'", "''") & "', "
        Sorgu = Sorgu & " a_bno      =  N'" & Replace(TextBox8.Text, "'", "''") & "', "
        Sorgu = Sorgu & " a_cdepo_id = " & Val(CC_Combo.SelectedValue) & " ,"
        Sorgu = Sorgu & " a_gdepo_id = " & Val(GG_Combo.SelectedValue) & " ,"
        ' The branch id sits in SS_Combo.Text after the name column. belge_duzelt builds that text
        ' with a 200-wide Yasla field followed by the id, so up to ten characters from position
        ' 200 are read and trimmed. Val then turns text such as " 12" into 12, and an empty or
        ' non-numeric tail into 0.
        Sorgu = Sorgu & " a_sube_id  = " & Val(Trim(Mid(SS_Combo.Text, 200, 10))) & " ,"
        Sorgu = Sorgu & " a_tarih    = N'" & TbTarih3.TarihUk & "' ,"
        Sorgu = Sorgu & " a_starih   = N'" & TbTarih4.TarihUk & "' ,"
        Sorgu = Sorgu & " a_ack      = N'" & Replace(TextBox9.Text, "'", "''") & "' ,"

        Sorgu = Sorgu & " a_tutar    =  " & Val(eyaz.eyazdll4.V_SIL(Label5.Text)) & " ,"
        Sorgu = Sorgu & " a_muser    = " & Val(eyaz.eyazdll4.KUL.KOD) & ", "
        Sorgu = Sorgu & " a_mdate    = N'" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString) & "', "
        Sorgu = Sorgu & " a_mtime    = N'" & Date.Now.ToShortTimeString & "'"
        Sorgu = Sorgu & " WHERE  a_id = " & Val(K_ID.Text) & ""

        If eyaz.eyazdll4.SQL_KOS(Sorgu) = False Then Exit Sub

    End Sub
    ''' <summary>
    ''' kesin selects the approval flag written on update: 1 sets a_kulonay to 1, 0 clears it, and
    ''' any other value leaves the column out of the SET list.
    ''' </summary>
    Public Sub belge_kaydet(kesin As Long)
        '        belge kaydetme işlemini bu kısımda yapıyoruz

        Dim Sorgu As String = ""
        Dim S_Table As New DataTable
        Dim OK_Tarih As New DataTable
        Dim OR_Tarih As New DataTable
        Dim Fis_No As New DataTable
        Dim Irs_Type As Long = 0
        Dim eskic_id As Long = 0
        Dim maxid As Long = 0
        Dim Onaylilar As Long = 0
        Dim kul_onay As Long = 0
        Dim gir_onay As Long = 0
        Dim Mik_Toplam As Double = 0
        Dim Put_Toplam As Double = 0

        ' An empty grid is refused only when confirming (kesin = 1); a draft with no lines can
        ' still be saved.
        If (XGrid2.RowCount = 0) Then
            If kesin = 1 Then
                eyaz.eyazdll4.SORU("Uyarı", "Boş belge kaydedilemez ve onaylanamaz.", "T")
                TextBox7.Focus()
                Exit Sub
            End If
        End If


        ' belge_duzelt disables Button7 when the loaded document already has user approval, so a
        ' disabled Button7 is the sign that editing is locked.
        If Button7.Enabled = False Then
            eyaz.eyazdll4.SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            TextBox9.Focus()
            Exit Sub
        End If

        ' Called before any check or write, because the update below reads the total from Label5.
        T_TOPLAM_HESAPLA()

        ' KKON holds the new-record marker until EVRAK_EKLE or belge_duzelt switches it to
        ' X_ESKI_KAYIT. A first save therefore inserts, and every later save on the same form
        ' updates.
        If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then
            ' The insert path stores a_kulonay as 0 whatever kesin is, and it writes no total.
            If EVRAK_EKLE() = False Then Exit Sub
        Else
            Sorgu = "SELECT a_id, a_kod"
            Sorgu = Sorgu & " FROM " & eyaz.eyazdll4.KUL.tper & "depistmas"
            ' The code must be unique across documents. The row's own a_id is excluded, so saving
            ' an unchanged code does not clash with itself.
            Sorgu = Sorgu & " WHERE a_kod=N'" & Replace(TextBox7.Text, "'", "''") & "' AND a_id <> " & Val(K_ID.Text) & ";"
            S_Table = eyaz.eyazdll4.SQL_TABLO(Sorgu, "T")

            If S_Table.Rows.Count <> 0 Then
                eyaz.eyazdll4.SORU("Uyarı", "Bu İşlem nosu başka bir evrakta kullanılmış", "T")
                TextBox7.Focus()
                Exit Sub
            End If

            ' The depot checks repeat those in EVRAK_EKLE, so the same rules hold whether a
            ' document is being inserted or updated.
            If Val(GG_Combo.SelectedValue) = 0 Then
                eyaz.eyazdll4.MKUTU("Giriş Deposu Seçiniz", "T", "Uyarı")
                Exit Sub
            End If

            If Val(CC_Combo.SelectedValue) = 0 Then
                eyaz.eyazdll4.MKUTU("Çıkış Deposu Seçiniz", "T", "Uyarı")
                Exit Sub
            End If

            ' For example, with entry and exit depots both set to id 5, the check stops the save
            ' before any write.
            If Val(GG_Combo.SelectedValue) = Val(CC_Combo.SelectedValue) Then
                eyaz.eyazdll4.SORU("Uyarı", "Giriş ve çıkış deposu aynı olamaz.", "T")
                GG_Combo.Focus()
                Exit Sub
            End If

            Sorgu = ""
            Sorgu = "Update " & eyaz.eyazdll4.KUL.tper & "depistmas"
            Sorgu = Sorgu & " SET "
            Sorgu = Sorgu & " a_kod      =  N'" & Replace(TextBox7.Text, "'", "''") & "', "
            Sorgu = Sorgu & " a_bno      =  N'" & Replace(TextBox8.Text, "'", "''") & "', "
            Sorgu = Sorgu & " a_cdepo_id = " & Val(CC_Combo.SelectedValue) & " ,"
            Sorgu = Sorgu & " a_gdepo_id = " & Val(GG_Combo.SelectedValue) & " ,"
            Sorgu = Sorgu & " a_sube_id  = " & Val(Trim(Mid(SS_Combo.Text, 200, 10))) & " ,"
            Sorgu = Sorgu & " a_tarih    = N'" & TbTarih3.TarihUk & "' ,"
            Sorgu = Sorgu & " a_starih   = N'" & TbTarih4.TarihUk & "' ,"
            Sorgu = Sorgu & " a_ack      = N'" & Replace(TextBox9.Text, "'", "''") & "' ,"
            ' V_SIL runs on the label text before Val, so the number stored comes from the
            ' displayed total.
            Sorgu = Sorgu & " a_tutar    = " & Val(eyaz.eyazdll4.V_SIL(Label5.Text)) & " ,"

            If kesin = 1 Then
                Sorgu = Sorgu & " a_kulonay = 1 ,"
            End If
            If kesin = 0 Then
                Sorgu = Sorgu & " a_kulonay = 0 ,"
            End If

            Sorgu = Sorgu & " a_muser    = " & Val(eyaz.eyazdll4.KUL.KOD) & ", "
            ' The modify date is the short date string converted by TTAR.TR2UK, the same
            ' conversion EVRAK_EKLE uses for the create date. The time is stored as the short time
            ' string unchanged.
            Sorgu = Sorgu & " a_mdate    = N'" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString) & "', "
            Sorgu = Sorgu & " a_mtime    = N'" & Date.Now.ToShortTimeString & "'"
            Sorgu = Sorgu & " WHERE  a_id = " & Val(K_ID.Text) & ""

            If eyaz.eyazdll4.SQL_KOS(Sorgu) = False Then
                eyaz.eyazdll4.SORU("Uyarı", "Belge kaydedilemedi tekrar deneyiniz", "T")
                TextBox9.Focus()
                Exit Sub
            End If

        End If

    End Sub
    ''' <summary>
    ''' Loads the document selected in DGV1 into the edit tab for editing, after checking that it
    ''' still exists and locking it.
    ''' </summary>
    Public Sub belge_duzelt()
        Dim Sorgu As String = ""
        Dim S_Table As New DataTable
        Dim tur As Long = 0
        Dim id As Long = 0
        Dim kulo As Long = 0
        Dim yono As Long = 0
        Dim Fic_Table As New DataTable

        ' Fixed document type 89 is shown in FTUR through the maxid lookup. The same value is kept
        ' in FTUR.Tag, which EVRAK_EKLE and the notes query read.
        tur = 89
        FTUR.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tper & "maxid", "a_id", "a_adi", tur)
        FTUR.Tag = tur

        Try
            ' If DGV1 has no current cell, these reads throw, and the Catch reports that nothing
            ' is selected.
            id = Val(Trim(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))
            kulo = Val(Trim(DGV1.Item("a_kulonay", DGV1.CurrentCell.RowIndex).Value))
            yono = Val(Trim(DGV1.Item("a_yononay", DGV1.CurrentCell.RowIndex).Value))

            K_ID.Text = id.ToString
            K_ID.Tag = K_ID.Text
        Catch ex As Exception
            eyaz.eyazdll4.SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End Try

        Sorgu = ""
        Sorgu = "SELECT a_id"
        Sorgu = Sorgu & " FROM " & eyaz.eyazdll4.KUL.tper & "depistmas"
        Sorgu = Sorgu & " WHERE(a_id = " & id & ")"

        S_Table = eyaz.eyazdll4.SQL_TABLO(Sorgu, "T")
        ' The row listed in DGV1 may be gone from the table, so its presence is checked again
        ' before locking.
        If S_Table.Rows.Count = 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Düzeltilmek istenilen kayıt bulunamıyor. Başka bir kullanıcı silmiş olabilir.", "T")
            TbTarih1.Focus()
            Exit Sub
        End If

        '        Oncelikle Secilen Kayit Düzeltmedeyken Baskalari Tarafindan Degistirilmemesi için
        '        Kayit kilitlenir.

        If eyaz.eyazdll4.Belge_Kilitle("DEPISTEK", tur, id, 0) = False Then Exit Sub

        '        Onay durumuna göre BFis_Kaydet button caption ve enabled değişiyor

        If kulo <> 0 Then
            ' For an approved document the button offers cancelling the approval. Save (Button7),
            ' the code box and Button10 are disabled, which also makes belge_kaydet refuse to
            ' save.
            BFis_Kaydet.Text = eyaz.eyazdll4.XL_ONAYIPTAL
            Button7.Enabled = False
            TextBox7.Enabled = False
            Button10.Enabled = False
        Else
            BFis_Kaydet.Text = eyaz.eyazdll4.XL_ONAYLA
            Button7.Enabled = True
            TextBox7.Enabled = True
            Button10.Enabled = True
        End If

        ' Everything is enabled here, and the block after the reload sets the final state from
        ' kulo again.
        GG_Combo.Enabled = True
        CC_Combo.Enabled = True
        SS_Combo.Enabled = True
        TextBox9.Enabled = True
        TbTarih3.Enabled = True
        TbTarih4.Enabled = True


        GroupBox5.Visible = False
        GroupBox7.Visible = False

        '        Tablodaki Düzeltme işlemi gören kayit tekrar okunuyor.
        Sorgu = ""
        ' The row is read again after the lock, so the form shows the values as they are at lock
        ' time rather than the list's copy.
        Sorgu = "SELECT     a_id, a_kod, a_bno, a_cdepo_id, a_gdepo_id, a_sube_id, a_tarih, a_starih, a_ack, a_kulonay, a_yononay, a_tutar, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"
        Sorgu = Sorgu & " FROM " & eyaz.eyazdll4.KUL.tper & "depistmas"
        Sorgu = Sorgu & " WHERE  a_id = " & id & ""

        S_Table = eyaz.eyazdll4.SQL_TABLO(Sorgu, "T")

        K_ID.Text = eyaz.eyazdll4.NULA(S_Table, 0, "a_id")
        K_ID.Tag = K_ID.Text

        TextBox7.Text = eyaz.eyazdll4.NULA(S_Table, 0, "a_kod")
        TextBox8.Text = eyaz.eyazdll4.NULA(S_Table, 0, "a_bno")

        TbTarih3.TextBox1.Text = eyaz.eyazdll4.NULA(S_Table, 0, "a_tarih")
        TbTarih4.TextBox1.Text = eyaz.eyazdll4.NULA(S_Table, 0, "a_starih")

        ' The depot combos are selected by id, so a depot missing from a combo's list leaves
        ' nothing selected.
        CC_Combo.SelectedValue = eyaz.eyazdll4.NULN(S_Table, 0, "a_cdepo_id")
        GG_Combo.SelectedValue = eyaz.eyazdll4.NULN(S_Table, 0, "a_gdepo_id")

        ' The branch name is padded to 200 characters and the id is appended; the save methods
        ' read it back with Mid at position 200.
        SS_Combo.Text = eyaz.eyazdll4.Yasla(eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "sube", "a_id", "a_adi", eyaz.eyazdll4.NULN(S_Table, 0, "a_sube_id")), 200, "SOL") & eyaz.eyazdll4.NULN(S_Table, 0, "a_sube_id")
        TextBox9.Text = eyaz.eyazdll4.NULA(S_Table, 0, "a_ack")


        ' The tur argument is passed along, but stok_fisi filters lines by id only.
        Call stok_fisi(tur, id)

        ' From here on belge_kaydet takes the update branch for this document.
        KKON.Text = eyaz.eyazdll4.X_ESKI_KAYIT
        KKON.ForeColor = Color.Red

        ' Tag is "1" only while SelectedIndex changes, so anything reading the tag during that
        ' switch sees "1". Keep the three lines in this order.
        TabControl1.Tag = "1"
        TabControl1.SelectedIndex = 1
        TabControl1.Tag = "0"

        GroupBox1.Visible = True
        GroupBox2.Visible = False

        T_TOPLAM_HESAPLA()

        '        PRM_Uyari
        If eyaz.eyazdll4.KUL.PRM_Uyari = eyaz.eyazdll4.XL_Evet Then
            Sorgu = "SELECT a_tur, a_id, a_not"
            Sorgu = Sorgu & " FROM " & eyaz.eyazdll4.KUL.tper & "nots"
            Sorgu = Sorgu & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            S_Table = eyaz.eyazdll4.SQL_TABLO(Sorgu)
            If S_Table.Rows.Count > 0 Then
                Button20.BackColor = Color.Red
            Else
                Button20.BackColor = Color.DimGray
            End If
        End If

        ' An approved document keeps its depots, branch, description and dates read-only, and its
        ' grid is not editable.
        If kulo <> 0 Then
            GG_Combo.Enabled = False
            CC_Combo.Enabled = False
            SS_Combo.Enabled = False

            TextBox9.Enabled = False
            TbTarih3.Enabled = False
            TbTarih4.Enabled = False

        Else
            GG_Combo.Enabled = True
            CC_Combo.Enabled = True
            SS_Combo.Enabled = True

            TextBox9.Enabled = True
            TbTarih3.Enabled = True
            TbTarih4.Enabled = True

        End If

        If kulo <> 0 Then
            XGrid2.GridView1.OptionsBehavior.Editable = False
        Else
            XGrid2.GridView1.OptionsBehavior.Editable = True
        End If

        TextBox7.Focus()

    End Sub
    ''' <summary>
    ''' Validates the header and inserts a new depistmas row, returning True only when the insert
    ''' succeeds. On every validation failure it shows a message, focuses a control where one is
    ''' named, and returns False.
    ''' </summary>
    Public Function EVRAK_EKLE() As Boolean
        EVRAK_EKLE = False

        Dim Sorgu As String = ""
        Dim S_Table As New DataTable
        Dim Irs_Type As Long = 0

        If Trim(TextBox7.Text) = "" Then
            eyaz.eyazdll4.SORU("Uyarı", "Belge numarası boş olamaz.", "T")
            TextBox7.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If

        Sorgu = ""
        Sorgu = "SELECT     a_id, a_kod, a_bno"
        Sorgu = Sorgu & " FROM " & eyaz.eyazdll4.KUL.tper & "depistmas"
        ' Unlike the update path, no id is excluded here, because the new document has no row yet.
        Sorgu = Sorgu & " WHERE a_kod=N'" & Replace(TextBox7.Text, "'", "''") & "'"
        S_Table = eyaz.eyazdll4.SQL_TABLO(Sorgu, "t")

        If S_Table.Rows.Count <> 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Bu İşlem nosu başka bir evrakta kullanılmış", "T")
            TextBox7.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If

        If Val(GG_Combo.SelectedValue) = 0 Then
            eyaz.eyazdll4.MKUTU("Giriş Deposu Seçiniz", "T", "Uyarı")
            EVRAK_EKLE = False
            Exit Function
        End If

        If Val(CC_Combo.SelectedValue) = 0 Then
            eyaz.eyazdll4.MKUTU("Çıkış Deposu Seçiniz", "T", "Uyarı")
            EVRAK_EKLE = False
            Exit Function
        End If

        If Val(GG_Combo.SelectedValue) = Val(CC_Combo.SelectedValue) Then
            eyaz.eyazdll4.SORU("Uyarı", "Giriş ve çıkış deposu aynı olamaz.", "T")
            GG_Combo.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If


        Irs_Type = Val(FTUR.Tag)

        ' The new id is taken from TSAY.MAX_FIS_DIST for the type in FTUR.Tag. It is put into K_ID
        ' before the insert, so K_ID holds it even if the insert fails.
        K_ID.Text = eyaz.eyazdll4.TSAY.MAX_FIS_DIST(Irs_Type, 1)
        K_ID.Tag = K_ID.Text

        Sorgu = ""
        Sorgu = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "depistmas"
        ' The INSERT ... SELECT form lets each value carry its column alias, which keeps the value
        ' list readable beside the column list.
        Sorgu = Sorgu & " (a_id, a_kod, a_bno, a_cdepo_id, a_gdepo_id, a_sube_id, a_tarih, a_starih, a_ack, a_kulonay, a_yononay, a_tutar, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_statu) "
        Sorgu = Sorgu & " Select "

        Sorgu = Sorgu & " " & K_ID.Text & " as a_id,"
        Sorgu = Sorgu & " N'" & Replace(TextBox7.Text, "'", "''") & "' as a_kod,"
        Sorgu = Sorgu & " N'" & Replace(TextBox8.Text, "'", "''") & "' as a_bno,"

        Sorgu = Sorgu & " " & Val(CC_Combo.SelectedValue) & " as a_cdepo_id,"
        Sorgu = Sorgu & " " & Val(GG_Combo.SelectedValue) & " as a_gdepo_id,"
        Sorgu = Sorgu & " " & Val(Trim(Mid(SS_Combo.Text, 200, 10))) & " as a_sube_id,"

        Sorgu = Sorgu & " N'" & TbTarih3.TarihUk & "' as a_tarih,"
        Sorgu = Sorgu & " N'" & TbTarih4.TarihUk & "' as a_starih,"

        Sorgu = Sorgu & " N'" & Replace(TextBox9.Text, "'", "''") & "' as a_ack,"

        ' A new document starts unapproved at both levels, with total 0 and status 0; the creator
        ' and the modifier are both the current user.
        Sorgu = Sorgu & " " & 0 & " as a_kulonay,"
        Sorgu = Sorgu & " " & 0 & " as a_yononay,"

        Sorgu = Sorgu & " " & 0 & " as a_tutar,"

        Sorgu = Sorgu & " " & Val(eyaz.eyazdll4.KUL.KOD) & " as a_cuser,"
        Sorgu = Sorgu & " N'" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        Sorgu = Sorgu & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        Sorgu = Sorgu & " " & Val(eyaz.eyazdll4.KUL.KOD) & " as a_muser,"
        Sorgu = Sorgu & " N'" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        Sorgu = Sorgu & " N'" & Date.Now.ToShortTimeString & "' as a_mtime, "
        Sorgu = Sorgu & " " & 0 & " as a_statu"

        If eyaz.eyazdll4.SQL_KOS(Sorgu, False) = False Then
            EVRAK_EKLE = False
            Exit Function
        End If

        ' Switching KKON means the next belge_kaydet updates this row instead of inserting a
        ' second one.
        KKON.Text = eyaz.eyazdll4.X_ESKI_KAYIT
        KKON.ForeColor = Color.Red

        EVRAK_EKLE = True
    End Function
    ''' <summary>
    ''' Binds the stock lines of document id to XGrid2, joined to the stock master for code, name
    ''' and unit, in a_sira order.
    ''' </summary>
    Public Sub stok_fisi(ByVal tur As Long, ByVal id As Long)
        Dim Sorgu As String = ""
        Dim Irs_Table As New DataTable

        Dim Onaylilar As Long = 0
        Dim kul_onay As Long = 0

        Sorgu = "SELECT "
        ' The constant columns (bos, a_kalan, S, a_oneri, a_sipcari) add grid columns that do not
        ' come from the detail table; the sub-unit fields are renamed to the grid's column names.
        Sorgu = Sorgu & " '' AS bos, "
        Sorgu = Sorgu & " DET.a_sira, "
        Sorgu = Sorgu & " DET.a_stok_id, "
        Sorgu = Sorgu & " STOK.a_kod, "
        Sorgu = Sorgu & " STOK.a_adi, "
        Sorgu = Sorgu & " DET.a_miktar, "
        Sorgu = Sorgu & " STOK.a_birim, "
        Sorgu = Sorgu & " DET.a_fiyat, "
        Sorgu = Sorgu & " DET.a_tutar, "
        Sorgu = Sorgu & " DET.a_kapamik, "
        Sorgu = Sorgu & " DET.a_sbrmmik AS sbrmmik, "
        Sorgu = Sorgu & " DET.a_sbrmfiy AS sbrmfiy, "
        Sorgu = Sorgu & " DET.a_sbrmcrp AS sbrmcarp, "
        Sorgu = Sorgu & " DET.a_sbrm AS sabirim, "
        Sorgu = Sorgu & " 0 AS a_kalan, "
        Sorgu = Sorgu & " DET.a_sack, "
        Sorgu = Sorgu & " '' AS S, "
        Sorgu = Sorgu & " 0 AS a_oneri, "
        Sorgu = Sorgu & " 0 AS a_sipcari "

        Sorgu = Sorgu & " FROM "
        ' An INNER JOIN drops any line whose a_stok_id has no stok row.
        Sorgu = Sorgu & " " & eyaz.eyazdll4.KUL.tper & "depistdet AS DET INNER JOIN"
        Sorgu = Sorgu & " " & eyaz.eyazdll4.KUL.tfrm & "stok AS STOK ON DET.a_stok_id = STOK.a_id"


        Sorgu = Sorgu & " WHERE(DET.a_id = " & id & ")"
        Sorgu = Sorgu & " ORDER BY DET.a_sira"


        ' The FARE calls with 1 and 0 bracket the query and the binding.
        eyaz.eyazdll4.FARE(Me, 1)
        Irs_Table = eyaz.eyazdll4.SQL_TABLO(Sorgu, "T", True, True, True)
        XGrid2.DataSource = Irs_Table
        eyaz.eyazdll4.FARE(Me, 0)

        ' With no lines, a new row is opened and focus is placed on the stock code column, so the
        ' user can start entering the first line.
        If Irs_Table.Rows.Count = 0 Then
            XGrid2.GridView1.AddNewRow()
            XGrid2.GridView1.FocusedRowHandle = GridControl.NewItemRowHandle
            XGrid2.GridView1.FocusedColumn = XGrid2.GridView1.Columns("a_kod")
        End If

    End Sub
    ''' <summary>
    ''' Fills cb from the maxid rows whose a_tur is DIST, sorted by name, with a_id as value and
    ''' a_adi as display text.
    ''' </summary>
    Public Sub tur_doldur(ByRef cb As ComboBox)
        Dim Sorgu As String = ""
        Dim S_Table As New DataTable

        Sorgu = "Select a_gc, a_id, a_kod, a_adi"
        Sorgu = Sorgu & " From " & eyaz.eyazdll4.KUL.tper & "maxid"
        Sorgu = Sorgu & " Where  a_tur = N'DIST'"
        Sorgu = Sorgu & " Order By a_adi"
        S_Table = eyaz.eyazdll4.SQL_TABLO(Sorgu, "T")
        eyaz.eyazdll4.LCD_doldur(S_Table, "a_id", "a_adi", cb)

    End Sub
    ''' <summary>
    ''' Builds the search query from the filter controls, binds the result to DGV1, keeps the SQL
    ''' text in V_SQL, then calls toplam_bul.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim Sorgu As String = ""
        Dim DIS_Table As New DataTable
        Dim hazirla As Long = 0
        Dim Fist_Tur As String = ""
        Dim Fist_Turo As String = ""

        ' With no document types loaded, the search is stopped before SelectedValue is read.
        If ComboBox1.Items.Count <= 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Belge türleri bulunamıyor", "T")
            TbTarih1.Focus()
            Exit Sub
        End If

        Fist_Tur = Trim(ComboBox1.SelectedValue.ToString)

        Sorgu = ""
        Sorgu = "SELECT "
        Sorgu = Sorgu & " DIMAS.a_id, "

        Sorgu = Sorgu & " DIMAS.a_kod, "
        Sorgu = Sorgu & " DIMAS.a_bno, "

        Sorgu = Sorgu & " DIMAS.a_tarih, "
        Sorgu = Sorgu & " DIMAS.a_starih, "

        Sorgu = Sorgu & " DIMAS.a_cdepo_id, "
        Sorgu = Sorgu & " DIMAS.a_gdepo_id, "
        Sorgu = Sorgu & " GDEPO.a_adi AS GDADI, "
        Sorgu = Sorgu & " CDEPO.a_adi AS CDADI, "

        Sorgu = Sorgu & " DIMAS.a_sube_id, "
        Sorgu = Sorgu & " SUBE.a_adi AS SADI, "

        Sorgu = Sorgu & " DIMAS.a_ack, "
        Sorgu = Sorgu & " DIMAS.a_kulonay, "
        Sorgu = Sorgu & " DIMAS.a_yononay, "
        Sorgu = Sorgu & " DIMAS.a_tutar "

        Sorgu = Sorgu & " FROM "
        ' Every join is INNER, so a document is listed only when its entry depot, exit depot and
        ' branch all exist.
        Sorgu = Sorgu & " " & eyaz.eyazdll4.KUL.tper & "depistmas AS DIMAS INNER JOIN"
        Sorgu = Sorgu & " " & eyaz.eyazdll4.KUL.tfrm & "ambar AS GDEPO ON DIMAS.a_gdepo_id = GDEPO.a_id INNER JOIN"
        Sorgu = Sorgu & " " & eyaz.eyazdll4.KUL.tfrm & "ambar AS CDEPO ON DIMAS.a_cdepo_id = CDEPO.a_id INNER JOIN"
        Sorgu = Sorgu & " " & eyaz.eyazdll4.KUL.tfrm & "sube AS SUBE ON DIMAS.a_sube_id = SUBE.a_id"

        Sorgu = Sorgu & " WHERE "
        Sorgu = Sorgu & " (DIMAS.a_id <> 0) "

        ' The date range filters on a_tarih or a_starih depending on the radio button; with
        ' neither checked, no date filter is applied.
        If RadioButton2.Checked Then Sorgu = Sorgu & " AND (DIMAS.a_tarih Between  N'" & TbTarih1.TarihUk & "'  And  N'" & TbTarih2.TarihUk & "')"
        If RadioButton1.Checked Then Sorgu = Sorgu & " AND (DIMAS.a_starih Between  N'" & TbTarih1.TarihUk & "'  And  N'" & TbTarih2.TarihUk & "')"

        ' With no entry depot chosen, the list is limited to depots linked to one of the user's
        ' permitted branches (KUL.YETSUBE) or to depots with no branch link. The LEFT JOIN with IS
        ' NULL is what keeps those unlinked depots.
        If Val(DG_Combo.SelectedValue) = 0 Then
            Sorgu = Sorgu & "  AND (DIMAS.a_gdepo_id IN( "
            Sorgu = Sorgu & "  SELECT DISTINCT Ambar.a_id"
            Sorgu = Sorgu & " FROM " & eyaz.eyazdll4.KUL.tfrm & "ambar AS Ambar LEFT OUTER JOIN"
            Sorgu = Sorgu & " " & eyaz.eyazdll4.KUL.tfrm & "sube_depo AS SubeDepo ON Ambar.a_id = SubeDepo.a_depoid"
            Sorgu = Sorgu & " WHERE (SubeDepo.a_subeid IN (" & eyaz.eyazdll4.KUL.YETSUBE & ") or SubeDepo.a_subeid is NULL)))"
        Else
            Sorgu = Sorgu & "  AND (DIMAS.a_gdepo_id = " & Val(DG_Combo.SelectedValue) & ")"
        End If

        If Val(DC_Combo.SelectedValue) <> 0 Then
            Sorgu = Sorgu & "  AND (DIMAS.a_cdepo_id = " & Val(DC_Combo.SelectedValue) & ")"
        End If

        If Trim(TextBox4.Text) <> "" Then Sorgu = Sorgu & "   AND (DIMAS.a_kod = N'" & Replace(TextBox4.Text, "'", "''") & "')"
        If Trim(TextBox11.Text) <> "" Then Sorgu = Sorgu & "  AND (DIMAS.a_bno = N'" & Replace(TextBox11.Text, "'", "''") & "')"
        ' Index 0 of S_Combo means all branches; otherwise the branch id is read from position 200
        ' of the text, as in the save methods.
        If S_Combo.SelectedIndex <> 0 Then Sorgu = Sorgu & "  AND (DIMAS.a_sube_id = " & Val(Trim(Mid(S_Combo.Text, 200, 10))) & ")"

        ' Each approval combo filters on 1 or 0 only when its text matches one of the two labels;
        ' any other text leaves that approval level unfiltered.
        If ComboBox3.Text = eyaz.eyazdll4.XL_ONAYLI Then Sorgu = Sorgu & "  AND (DIMAS.a_kulonay = 1)"
        If ComboBox3.Text = eyaz.eyazdll4.XL_ONAYSIZ Then Sorgu = Sorgu & "  AND (DIMAS.a_kulonay = 0)"

        If ComboBox6.Text = eyaz.eyazdll4.XL_ONAYLI Then Sorgu = Sorgu & "  AND (DIMAS.a_yononay = 1)"
        If ComboBox6.Text = eyaz.eyazdll4.XL_ONAYSIZ Then Sorgu = Sorgu & "  AND (DIMAS.a_yononay = 0)"
        V_SQL.Text = Sorgu

        eyaz.eyazdll4.FARE(Me, 1)
        DIS_Table = eyaz.eyazdll4.SQL_TABLO(Sorgu, "DISTMAS")
        DGV1.DataSource = DIS_Table
        eyaz.eyazdll4.FARE(Me, 0)
        Call toplam_bul()
        DGV1.Focus()

    End Sub
    ''' <summary>
    ''' While FTUR is visible, closing is cancelled and Button8 is clicked instead, so the form
    ''' stays open. The CIKART call runs only when the close goes ahead.
    ''' </summary>
    Private Sub DEPISTEK_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If FTUR.Visible = True Then
            e.Cancel = True
            Button8.PerformClick()
            Exit Sub
        End If

        genel.U_YONET.CIKART("Sipariş Takibi")

    End Sub


End Class
