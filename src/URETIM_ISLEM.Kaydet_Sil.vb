' Checks a production tree's material needs against depot stock, saves the production header row
' in the uretimgc table, and deletes such rows. The quantity typed in TNsayi10 drives both the
' requirement grid in XGrid1 and the saved a_mebla value, and Label23 links it to TNsayi11 in both
' directions. Save and delete share state through controls on the form: KKON tells a new record
' from a saved one, K_ID holds the row id, and L_PLNID blocks changes to planning-made orders. The
' lot dialog behind SimpleButton2 opens only after a save, because it does nothing while KKON
' still marks a new record.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class URETIM_ISLEM
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its selected value is the a_tur of the uretimgc row; it types new records, scopes the
    ''' duplicate checks and is disabled once a record is saved.
    ''' </summary>
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Holds eyazdll4.X_YENI_KAYIT until the first successful insert and X_ESKI_KAYIT afterwards;
    ''' save and the lot dialog branch on this text.
    ''' </summary>
    Friend WithEvents KKON As System.Windows.Forms.Label
    Friend WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Row id of the uretimgc record, set from MAX_FIS_URETGC on insert and used with a_tur as the
    ''' key for update and the lot lookup.
    ''' </summary>
    Friend WithEvents K_ID As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents XGrid1 As eyaz.XGrid
    ''' <summary>
    ''' Output depot: saved as a_cdepo, and the depot whose stock the requirement grid compares
    ''' against.
    ''' </summary>
    Friend WithEvents C_depo As System.Windows.Forms.ComboBox
    Friend WithEvents G_depo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Any nonzero value here stops SimpleButton3 from saving.
    ''' </summary>
    Friend WithEvents L_PLNID As System.Windows.Forms.Label

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim S As String = ""
        Dim T As New DataTable
        Dim IA As Integer = 0
        Dim DEPOKID As Integer = 0
        Dim PMIK As Double = 0
        ' IA is the tree row looked up by the code in TextBox6; Val gives 0 for an empty or
        ' non-numeric result.
        IA = Val(eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tper & "uagacmas", "a_kod", "a_id", TextBox6.Text))
        DEPOKID = Val(C_depo.SelectedValue)

        If Trim(Label13.Text) = "" Then
            eyaz.eyazdll4.SORU("Uyarı", "Üretim Ağacı hatalı", "T")
            TextBox6.Focus()
            Exit Sub
        End If
        If TNsayi10.D_Deger = 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Miktar sıfır olamaz. ", "T")
            TNsayi10.Focus()
            Exit Sub
        End If
        PMIK = TNsayi10.D_Deger()

        S = ""
        ' Need per material = tree line quantity × entered quantity, the run count: a run uses
        ' a_mik of each material and gives a_adet of the product, as the save books it. Shortage =
        ' need − stock. For example, a_mik 2 and quantity 5 give a need of 10; with depot stock 7,
        ' depoeksik is 3.
        S = "SELECT DET.a_tur, DET.a_id, SD.a_ambid, DET.a_sira, DET.a_stok_id, S.a_adi, MAS.a_adet, DET.a_mik / MAS.a_adet AS agacmik, "
        ' agacmik is the material per single product unit; the shortage columns go negative when
        ' stock exceeds need, e.g. need 10 with general stock 15 gives geneleksik −5.
        S &= " DET.a_mik * " & PMIK & " AS ihtiyacmik, S.a_kalan AS genelmik, SD.a_kalan AS depomik, DET.a_mik * " & PMIK & " - S.a_kalan AS geneleksik, "
        S &= " DET.a_mik * " & PMIK & " - SD.a_kalan AS depoeksik"
        S &= " FROM " & eyaz.eyazdll4.KUL.tper & "uagacdet AS DET INNER JOIN"
        S &= " " & eyaz.eyazdll4.KUL.tfrm & "stok AS S ON DET.a_stok_id = S.a_id INNER JOIN"
        S &= " " & eyaz.eyazdll4.KUL.tper & "uagacmas AS MAS ON DET.a_tur = MAS.a_tur AND DET.a_id = MAS.a_id INNER JOIN"
        ' Inner join with stokdeg plus the depot filter below means only materials that have a
        ' stock row for the chosen depot appear in the grid.
        S &= " " & eyaz.eyazdll4.KUL.tfrm & "stokdeg AS SD ON DET.a_stok_id = SD.a_id"
        ' Only tree rows of type 63 are read, and only the stokdeg row of the depot chosen in
        ' C_depo.
        S &= " WHERE (DET.a_tur = 63) AND (DET.a_id = " & IA & ") AND (SD.a_ambid = " & DEPOKID & ")"

        T = eyaz.eyazdll4.SQL_TABLO(S, "A", False, False, False)
        XGrid1.DataSource = T
    End Sub

    Private Sub XGrid1_Load(sender As Object, e As EventArgs) Handles XGrid1.Load

    End Sub

    Private Sub XGrid1_XGrid_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid1.XGrid_RowCellStyle
        Dim View As GridView = sender
        ' depoeksik above zero means the chosen depot holds less than the need: depoeksik 3 paints
        ' the cell red, while 0 or −2 (stock covers need) only greys the text.
        If XGrid1.X_NULD(e.RowHandle, "depoeksik") > 0 Then
            e.Appearance.BackColor = Color.Red
        Else
            e.Appearance.ForeColor = Color.DimGray
        End If
    End Sub

    Private Sub G_depo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles G_depo.KeyPress
        ' Enter (code 13) is swallowed and moves focus on, giving the chain G_depo, C_depo,
        ' TextBox9.
        If AscW(e.KeyChar) = 13 Then
            e.Handled = True
            C_depo.Focus()
        End If
    End Sub


    Private Sub C_depo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles C_depo.KeyPress
        If AscW(e.KeyChar) = 13 Then
            e.Handled = True
            TextBox9.Focus()
        End If
    End Sub

    Private Sub TNsayi10_xEYAZ_GotFocus(sender As Object, e As EventArgs) Handles TNsayi10.xEYAZ_GotFocus

    End Sub

    Private Sub TNsayi10_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TNsayi10.xEYAZ_LostFocus

        ' Keeps TNsayi11 equal to Label23 times the quantity: Label23 4 and quantity 5 set 20.
        TNsayi11.TextBox1.Text = Val(Label23.Text) * TNsayi10.D_Deger
    End Sub

    Private Sub TNsayi11_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TNsayi11.xEYAZ_LostFocus

        ' Inverse of the TNsayi10 handler: entering 30 with Label23 4 sets the quantity to 7.5.
        TNsayi10.TextBox1.Text = TNsayi11.D_Deger / Val(Label23.Text)
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub Label20_Click(sender As Object, e As EventArgs) Handles Label20.Click

    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim S As String
        Dim T As New DataTable
        ' Only a saved record has a row to read, so nothing happens while KKON marks a new one.
        If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then Exit Sub

        S = ""
        S = "SELECT a_kasa_id, a_banka_id"
        S = S & " FROM " & eyaz.eyazdll4.KUL.tper & "uretimgc"
        S = S & " WHERE a_tur=" & Val(Trim(ComboBox4.SelectedValue.ToString)) & " AND a_id=" & Val(K_ID.Text)
        T = eyaz.eyazdll4.SQL_TABLO(S, "T", False, False, False)

        Dim STKLOT As New STOK_LOT_GC

        ' The row's a_kasa_id and a_banka_id become the dialog's entry and exit ids; an insert
        ' from SimpleButton3 writes both as 0 and its update leaves them untouched.
        STKLOT.GirisID = eyaz.eyazdll4.NULN(T, 0, "a_kasa_id")
        STKLOT.CikisID = eyaz.eyazdll4.NULN(T, 0, "a_banka_id")
        STKLOT.ShowDialog()
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim S As String = ""
        Dim T As New DataTable
        Dim T1 As New DataTable
        Dim VTTYP As Long = 0
        Dim VTKOD As Long = 0
        Dim VTGCBLG As Long = 0
        Dim VTwarno As String = ""
        Dim HSPTC As Long = 0
        Dim HSPNO As Long = 0
        Dim TRCAR As Long = 0
        Dim TRORG As Long = 0
        Dim TRSUB As Long = 0

        ' G_depo goes to a_gdepo and C_depo to a_cdepo; ComboBox4 gives a_tur, and VTwarno is the
        ' a_gc text read from the maxid table for that type.
        VTTYP = Val(G_depo.SelectedValue)
        VTKOD = Val(C_depo.SelectedValue)
        VTGCBLG = Val(Trim(ComboBox4.SelectedValue.ToString))
        VTwarno = Trim(eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tper & "maxid", "a_id", "a_gc", VTGCBLG))

        ' Planning-made orders are read-only here; this check runs before any field check.
        If Val(L_PLNID.Text) <> 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Planlama Modülünden Oluşturulan Üretim Emri Buradan Değiştirilemez.", "T")
            TextBox7.Focus()
            Exit Sub
        End If

        If Trim(TextBox7.Text) = "" Then
            eyaz.eyazdll4.SORU("Uyarı", "Üretim işlem numarası boş olamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        If Trim(Label13.Text) = "" Then
            eyaz.eyazdll4.SORU("Uyarı", "Üretim Ağacı hatalı", "T")
            TextBox6.Focus()
            Exit Sub
        End If
        If TNsayi10.D_Deger = 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Miktar sıfır olamaz. ", "T")
            TNsayi10.Focus()
            Exit Sub
        End If

        ' TRCAR is the tree id; it is saved as both a_cari_id and a_ref_id, and 0 stops the save.
        TRCAR = Val(Trim(eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tper & "uagacmas", "a_kod", "a_id", TextBox6.Text)))

        HSPTC = Val(Trim(ComboBox4.SelectedValue.ToString))
        If TRCAR = 0 Then eyaz.eyazdll4.SORU("Uyarı", "Hatalı Üretim Ağacı kodu", "T") : Exit Sub
        If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then
            S = "SELECT a_tur, a_islemno"
            S = S & " FROM " & eyaz.eyazdll4.KUL.tper & "uretimgc"
            ' The process number must be unique within the same a_tur; single quotes are doubled
            ' so the text stays one SQL string literal.
            S = S & " WHERE a_tur=" & HSPTC & " AND a_islemno=N'" & TextBox7.Text.Replace("'", "''") & "';"
            T = eyaz.eyazdll4.SQL_TABLO(S, "t", False, False, False)
            If T.Rows.Count <> 0 Then eyaz.eyazdll4.SORU("Uyarı", "Bu belge nosu başka bir evrakta kullanılmış", "T") : Exit Sub

            S = ""
            ' Counts URETIM rows on the entered date to number the document within that day.
            S = "SELECT COUNT(a_id) as EB"
            S = S & " FROM " & eyaz.eyazdll4.KUL.tper & "uretimgc "
            S = S & " WHERE a_tarih=N'" & eyaz.eyazdll4.TTAR.TR2UK(TextBox5.Text).ToString.Replace("'", "''") & "' AND a_yer = N'URETIM';"
            T1 = eyaz.eyazdll4.SQL_TABLO(S, "T", False, False, False)

            ' Document number is year, month and day from TextBox5, the current time without
            ' colons, a dash and the count plus one; with three rows already on that date the
            ' suffix is -4.
            TextBox8.Text = eyaz.eyazdll4.TTAR.S_SENE(TextBox5.Text) + eyaz.eyazdll4.TTAR.S_AY(TextBox5.Text) + eyaz.eyazdll4.TTAR.S_GUN(TextBox5.Text) + eyaz.eyazdll4.TTAR.SAAT.Replace(":", "") + "-" + (eyaz.eyazdll4.NULN(T1, 0, "EB") + 1).ToString

            HSPNO = 0
            TRORG = 0

            ' K_ID is set before the insert, so the new id shows on the form and keys later
            ' updates.
            K_ID.Text = eyaz.eyazdll4.TSAY.MAX_FIS_URETGC(Val(Trim(ComboBox4.SelectedValue.ToString)), 1)

            S = ""
            ' INSERT ... SELECT of literals writes one row; HSPNO and TRORG put 0 in a_kasa_id and
            ' a_banka_id, TRSUB puts 0 in a_yerid, and a_mebla stores the entered quantity.
            S = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "uretimgc ( a_tur, a_id, a_gc, a_cari_id, a_kasa_id, a_banka_id, a_cdepo, a_gdepo, a_islemno, a_belgeno, a_personel_id, a_ref_id,"
            S &= "  a_tarih, a_ack, a_mebla, a_yer, a_yerid, a_per_id, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
            S &= " SELECT "
            S = S & " " & VTGCBLG & " AS a_tur, "
            S = S & " " & K_ID.Text & " AS a_id, "
            S = S & " N'" & VTwarno & "' AS a_gc, "
            S = S & " " & TRCAR & " AS a_cari_id, "
            S = S & " " & HSPNO & " AS a_kasa_id, "
            S = S & " " & TRORG & " AS a_banka_id, "
            S = S & " " & VTKOD & " AS a_cdepo, " 'CDEPO
            S = S & " " & VTTYP & " AS a_gdepo, " 'GDEPO
            S = S & " N'" & TextBox7.Text.Replace("'", "''") & "' AS a_islemno, " ' üretim işlem notu
            S = S & " N'" & TextBox8.Text.Replace("'", "''") & "' AS a_belgeno, " ' üretim belge notu
            S = S & " " & Val(Label18.Tag) & " as a_personel_id,"
            S = S & "  " & TRCAR & "  AS a_ref_id, "
            S = S & " N'" & eyaz.eyazdll4.TTAR.TR2UK(TextBox5.Text).ToString.Replace("'", "''") & "' AS a_tarih, "
            S = S & " N'" & TextBox9.Text.Replace("'", "''") & "' AS a_ack, "
            S = S & " " & TNsayi10.D_Deger & " AS a_mebla, "
            S &= " 'URETIM' AS a_yer, "
            S = S & " " & TRSUB & " AS a_yerid, "
            S = S & " " & Val(CB_Personel.SelectedValue) & " AS a_per_id,"
            S = S & " N'" & eyaz.eyazdll4.KUL.KOD & "' AS a_cuser, "
            S = S & " N'" & eyaz.eyazdll4.TTAR.TR2UK(Now.ToShortDateString).ToString & "' AS a_cdate, "
            S = S & " N'" & Now.ToShortTimeString & "' AS a_ctime, "
            S = S & " N'" & eyaz.eyazdll4.KUL.KOD & "' AS a_muser, "
            S = S & " N'" & eyaz.eyazdll4.TTAR.TR2UK(Now.ToShortDateString).ToString & "' AS a_mdate, "
            S = S & " N'" & Now.ToShortTimeString & "' AS a_mtime;"

            ' On failure KKON keeps the new-record text, so the next click tries the insert again;
            ' K_ID and TextBox8 keep the values just set.
            If eyaz.eyazdll4.SQL_KOS(S) = False Then
                Exit Sub
            End If

            ' Button11_Click runs while KKON still shows the new-record text, before the switch
            ' below.
            If CheckBox1.Checked = True Then Button11_Click(sender, e) 'DEPO FİŞİ BASILACAKSA
            ' From here later saves take the update branch, and the process number, Button10 and
            ' type are disabled, so a_tur and K_ID stay the row's key.
            KKON.Text = eyaz.eyazdll4.X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            TextBox7.Enabled = False
            Button10.Enabled = False
            ComboBox4.Enabled = False
        Else
            S = "SELECT a_cari_id, a_id, a_islemno"
            S = S & " FROM " & eyaz.eyazdll4.KUL.tper & "uretimgc"
            ' Same uniqueness rule as the insert, but the row's own a_id is excluded, so saving
            ' with an unchanged number passes.
            S = S & " WHERE a_tur=" & HSPTC & " AND a_islemno=N'" & TextBox7.Text.Replace("'", "''") & "' and a_id <> " & K_ID.Text & ";"
            T = eyaz.eyazdll4.SQL_TABLO(S, "t", False, False, False)
            If T.Rows.Count <> 0 Then eyaz.eyazdll4.SORU("Uyarı", "Bu belge nosu başka bir evrakta kullanılmış", "T") : Exit Sub

            S = ""
            ' The update leaves a_tur, a_id, a_gc, a_islemno, a_kasa_id, a_banka_id and the create
            ' stamps as they are.
            S = S & " UPDATE " & eyaz.eyazdll4.KUL.tper & "uretimgc SET "
            S = S & " a_cari_id     =   " & TRCAR & " , "
            S = S & " a_belgeno     = N'" & TextBox8.Text.Replace("'", "''") & "' , "
            S = S & " a_personel_id =   " & Val(Label18.Tag) & " ,"
            S = S & " a_cdepo       =   " & VTKOD & ", "
            S = S & " a_gdepo       =   " & VTTYP & ", "
            S = S & " a_ref_id      =   " & TRCAR & "  , "
            S = S & " a_tarih       = N'" & eyaz.eyazdll4.TTAR.TR2UK(TextBox5.Text).ToString.Replace("'", "''") & "', "
            S = S & " a_ack         = N'" & TextBox9.Text.Replace("'", "''") & "', "
            S = S & " a_mebla       =   " & TNsayi10.D_Deger & "  , "
            S &= " a_yer         = N'URETIM', "
            S = S & " a_yerid       =   " & TRSUB & " , "
            S = S & " a_per_id      =   " & Val(CB_Personel.SelectedValue) & ","
            S = S & " a_muser       = N'" & eyaz.eyazdll4.KUL.KOD & "', "
            S = S & " a_mdate       = N'" & eyaz.eyazdll4.TTAR.TR2UK(Now.ToShortDateString).ToString & "', "
            S = S & " a_mtime       = N'" & Now.ToShortTimeString & "'"
            S = S & " WHERE a_tur =" & HSPTC & " AND a_id=" & Val(K_ID.Text) & ";"
            eyaz.eyazdll4.SQL_KOS(S)

            If CheckBox1.Checked = True Then Button11_Click(sender, e) 'DEPO FİŞİ BASILACAKSA
        End If

    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Dim S As String
        Dim T As New DataTable, i, ID As Integer
        i = 0
        ID = 0

        ' The row to delete is DGV1's current row; a zero id or type counts as nothing selected.
        ID = eyaz.eyazdll4.NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
        i = eyaz.eyazdll4.NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")

        If i = 0 Or ID = 0 Then eyaz.eyazdll4.MKUTU("Silinmek İstenilen Kayıt Seçilmemiştir.", "T", "Uyarı") : Exit Sub

        S = ""
        S = "SELECT  a_tur, a_id, a_gc, a_cari_id, a_id, a_kasa_id, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih,"
        S &= " a_ack, a_mebla, a_yer, a_yerid, a_per_id , a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"
        S &= " , a_planid, a_onay, a_gdepo, a_cdepo"
        S = S & " FROM " & eyaz.eyazdll4.KUL.tper & "uretimgc "
        ' Re-reads the row from the database so the approval flag checked next comes from the
        ' stored record.
        S = S & " WHERE a_tur=" & i & " AND a_id=" & ID & "" : T = eyaz.eyazdll4.SQL_TABLO(S, "t", False, False, False)
        If T.Rows.Count = 0 Then eyaz.eyazdll4.MKUTU("Silinmek İstenilen Kayıt Bulunamadı", "T", "Uyarı") : Exit Sub

        ' Rows with a_onay 1 are refused; any other value goes on to the confirmation.
        If eyaz.eyazdll4.NULN(T, 0, "a_onay") = 1 Then eyaz.eyazdll4.MKUTU("Onaylı Kayıt Silinemez", "T", "Uyarı") : Exit Sub
        If eyaz.eyazdll4.MKUTU("Kaydı Silmek İstiyormusunuz?", "HE", "Uyarı") = eyaz.eyazdll4.XL_Evet Then
            S = ""
            S = "DELETE FROM " & eyaz.eyazdll4.KUL.tper & "uretimgc "
            S = S & " WHERE a_tur=" & i & " AND a_id=" & ID & ""
            ' Button2_Click runs only after a successful delete; a failed delete or a No answer
            ' leaves the form as it is.
            If eyaz.eyazdll4.SQL_KOS(S, False) = True Then
                eyaz.eyazdll4.MKUTU("Kayıt Silindi", "T", "Bilgi")
            Else
                Exit Sub
            End If
            Button2_Click(sender, e)
        Else
            Exit Sub
        End If
    End Sub

End Class
