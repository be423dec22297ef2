' Merges one current account into another. The source and target are chosen either through the
' CARI_Y lookup dialog or by typing a code that is resolved when the box loses focus. Each ID ends
' up in the Tag of TextBox1 (source) or TextBox3 (target), and the account name is shown in the
' box beside it. Button3 reads those two Tags, validates them and asks for confirmation. It then
' repoints references to the source ID onto the target ID across many tables, copies the source's
' points rows onto the target before deleting them, and recalculates totals for both accounts.
Imports eyaz.eyazdll4
Public Class CARI_BIRLES

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1"
        Me.Dispose()
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Setting Handled swallows the Enter character so the box does not process it. Focus jumps
        ' to the target code, so Enter walks from the source to the target.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            TextBox3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the lookup dialog modally. An empty KOD after it closes means nothing was picked, so
    ''' the current source fields are left as they were. KOD, ID and ADI are read from the dialog
    ''' instance before it is disposed.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim DLG As New CARI_Y
        DLG.ShowDialog()
        If DLG.KOD <> "" Then
            TextBox1.Text = DLG.KOD
            TextBox1.Tag = DLG.ID
            TextBox2.Text = DLG.ADI
        End If
        DLG.Dispose()
        ' When the user later leaves this box, the LostFocus handler re-resolves the ID from the
        ' code text. The Tag set here therefore only lasts until then.
        TextBox1.Focus()

    End Sub

    ''' <summary>
    ''' Same flow as Button1_Click, but fills the target fields: TextBox3, its Tag and TextBox4.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click


        Dim DLG As New CARI_Y
        DLG.ShowDialog()
        If DLG.KOD <> "" Then
            TextBox3.Text = DLG.KOD
            TextBox3.Tag = DLG.ID
            TextBox4.Text = DLG.ADI
        End If
        DLG.Dispose()
        TextBox3.Focus()

    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            ' Moving focus to Button3 fires TextBox3's LostFocus first. The target ID in the Tag
            ' is therefore refreshed from the typed code before the merge can be started.
            Button3.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        ' F3 in the source box opens the same lookup as Button1. Sender and e are passed straight
        ' through, and Button1_Click does not read them.
        If e.KeyCode = Keys.F3 Then
            Button1_Click(sender, e)
            TextBox1.Focus()
        End If
    End Sub

    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown
        ' F3 in the target box opens the target lookup in the same way.
        If e.KeyCode = Keys.F3 Then
            Button2_Click(sender, e)
            TextBox3.Focus()
        End If
    End Sub

    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        ' Re-resolves the source from whatever code is typed, using two lookups by a_kod in the
        ' KUL.tfrm-prefixed cari table. One fetches a_id into the Tag and the other fetches a_adi
        ' into TextBox2. This overwrites a Tag set by the dialog, so the typed code wins. If the
        ' lookup returns an empty or non-numeric value, Val in Button3_Click turns it into 0 and
        ' the merge is refused.
        TextBox1.Tag = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox1.Text)
        TextBox2.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox1.Text)
    End Sub

    Private Sub TextBox3_LostFocus(sender As Object, e As EventArgs) Handles TextBox3.LostFocus
        ' Same resolution for the target, filling TextBox3.Tag and TextBox4.
        TextBox3.Tag = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox3.Text)
        TextBox4.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox3.Text)
    End Sub

    Private Sub CARI_BIRLES_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        Call Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>
    ''' Performs the merge. Every statement is built by concatenating the two numeric IDs into SQL
    ''' text and is run through SQL_KOS one at a time. The results of SQL_KOS are not checked here,
    ''' and the completion message at the end is shown after the last statement is issued.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim SQLCMD As String = ""

        Dim KAYNAK_ID As Long = 0
        Dim HEDEF_ID As Long = 0
        Dim SAY As Long = 0

        Dim DESDO As New DataTable
        Dim DESDO2 As New DataTable
        Dim DESDO3 As New DataTable

        Dim S_SIRA As Long = 0

        ' Val reads the leading numeric part of the Tag: "125" gives 125, while an empty or
        ' non-numeric Tag gives 0, which the checks below reject.
        KAYNAK_ID = CDbl(Val(TextBox1.Tag))
        HEDEF_ID = CDbl(Val(TextBox3.Tag))

        ' The equality test runs before the zero tests. If neither account was resolved (0 and 0),
        ' the user sees the "same account" message rather than "source invalid".
        If KAYNAK_ID = HEDEF_ID Then
            Call SORU("Bilgi", "Kaynak cari ve Hedef cari aynı olamz.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If KAYNAK_ID = 0 Then
            Call SORU("Bilgi", "Kaynak cari hatalı", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If HEDEF_ID = 0 Then
            Call SORU("Bilgi", "Hedef cari hatalı", "T")
            TextBox3.Focus()
            Exit Sub
        End If

        ' The confirmation shows both typed codes joined by two translated fragments. Answering no
        ' returns focus to the source box before anything has been changed.
        If SORU("Dikkat", TextBox1.Text & Sozlukde_Bul(" cari hareket bilgileri ", L_LISAN) & TextBox3.Text & Sozlukde_Bul(" carisine aktarılacaktır", L_LISAN), "HE") = XL_Hayir Then
            TextBox1.Focus()
            Exit Sub
        End If

        Call FARE(Me, 1)


        '// kasa hareket listesi -------------------------------------------------------------
        SQLCMD = ""
        ' This first pass only moves rows with a_id > 0. A later statement on the same table
        ' repeats the a_cari_id change with no a_id condition.
        SQLCMD = "Update " & KUL.tper & "nakitgc"
        SQLCMD = SQLCMD & " SET a_cari_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari_id = " & KAYNAK_ID & " AND a_id > 0"
        Call SQL_KOS(SQLCMD, False)

        '// çek tahsil-ödeme -------------------------
        SQLCMD = ""
        ' Each of the following a_ref_id updates is limited to a single a_tur value. Rows of any
        ' other a_tur keep the source ID in a_ref_id after the merge.
        SQLCMD = "Update " & KUL.tper & "nakitgc"
        SQLCMD = SQLCMD & " SET a_ref_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_ref_id = " & KAYNAK_ID & " AND a_tur = 23 AND a_id > 0 "
        Call SQL_KOS(SQLCMD, False)

        '// senet tahsil-ödeme -------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "nakitgc"
        SQLCMD = SQLCMD & " SET a_ref_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_ref_id = " & KAYNAK_ID & " AND a_tur = 24 AND a_id > 0"
        Call SQL_KOS(SQLCMD, False)

        '// kasa, pos karşılığı -------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "nakitgc"
        SQLCMD = SQLCMD & " SET a_ref_id = " & HEDEF_ID & ""
        ' Rows whose a_yer equals the quoted value keep their a_ref_id, both for this a_tur and
        ' for the next one.
        SQLCMD = SQLCMD & " WHERE a_ref_id = " & KAYNAK_ID & " AND a_tur = 29 AND a_yer <> N'VKASA' "
        Call SQL_KOS(SQLCMD, False)

        '// iade karşılığı -------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "nakitgc"
        SQLCMD = SQLCMD & " SET a_ref_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_ref_id = " & KAYNAK_ID & " AND a_tur = 30 AND a_yer <> N'VKASA' "
        Call SQL_KOS(SQLCMD, False)

        '// tahsilat makası ödeme  -------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "nakitgc"
        SQLCMD = SQLCMD & " SET a_ref_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_ref_id = " & KAYNAK_ID & " AND a_tur = 27 "
        Call SQL_KOS(SQLCMD, False)

        '// tahsilat makası komisyon  -------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "nakitgc"
        SQLCMD = SQLCMD & " SET a_ref_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_ref_id = " & KAYNAK_ID & " AND a_tur = 28 "
        Call SQL_KOS(SQLCMD, False)

        '// kasa, vergi  -------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "nakitgc"
        SQLCMD = SQLCMD & " SET a_ref_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_ref_id = " & KAYNAK_ID & " AND a_tur = 65 "
        Call SQL_KOS(SQLCMD, False)

        '// İskontolu Çek İlave -------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "nakitgc"
        SQLCMD = SQLCMD & " SET a_ref_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_ref_id = " & KAYNAK_ID & " AND a_tur = 74 "
        Call SQL_KOS(SQLCMD, False)

        '// kampanya bilgileri -------------------------------------------------------------
        SQLCMD = ""
        ' The column that holds the account differs by table (a_cid, a_cari_id, a_cari, a_carid,
        ' a_cariid, a_c_id). Each statement must name the column of its own table in both SET and
        ' WHERE.
        SQLCMD = "Update " & KUL.tper & "csbmas"
        SQLCMD = SQLCMD & " SET a_cid = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cid = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "cskart"
        SQLCMD = SQLCMD & " SET a_cid = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cid = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        '// kasa hareket listesi -------------------------------------------------------------
        SQLCMD = ""
        ' Moves the nakitgc rows that the first pass skipped because of its a_id > 0 condition.
        SQLCMD = "Update " & KUL.tper & "nakitgc"
        SQLCMD = SQLCMD & " SET a_cari_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari_id = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        '// sipariş bilgileri -------------------------------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "sipmas"
        SQLCMD = SQLCMD & " SET a_cari_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari_id = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "sipdet"
        SQLCMD = SQLCMD & " SET a_cari_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari_id = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        '// stok karşılıkları -------------------------------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "smm"
        SQLCMD = SQLCMD & " SET a_cid = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cid = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        '// stok kabul-iade, geçici giriş-çıkış -------------------------------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "stkcmas"
        SQLCMD = SQLCMD & " SET a_cari_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari_id = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "stkcdet"
        SQLCMD = SQLCMD & " SET a_cari_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari_id = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)


        '// stok giriş-çıkış -------------------------------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "stkgmas"
        SQLCMD = SQLCMD & " SET a_cari_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari_id = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "stkgdet"
        SQLCMD = SQLCMD & " SET a_cari_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari_id = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)


        '// stok hamadde-fire-üretim sarfiyat-fazlalık --------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "stkhmas"
        SQLCMD = SQLCMD & " SET a_cari_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari_id = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "stkhdet"
        SQLCMD = SQLCMD & " SET a_cari_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari_id = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        '// takas listesi -------------------------------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "takdet"
        SQLCMD = SQLCMD & " SET a_cari = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        '// tek ürün listesi -------------------------------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "tekdet"
        SQLCMD = SQLCMD & " SET a_cari_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari_id = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "tekmas"
        SQLCMD = SQLCMD & " SET a_cari_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari_id = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)


        '// desk ambar -----------------------------------------------------------
        SQLCMD = ""
        ' From here the table names use the KUL.tfrm prefix, the same one used for the cari
        ' lookup, instead of KUL.tper.
        SQLCMD = "Update " & KUL.tfrm & "ambar"
        SQLCMD = SQLCMD & " SET a_cari_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari_id = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        '// desk bnkbordrodetay -----------------------------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tfrm & "bnkbordrodetay"
        SQLCMD = SQLCMD & " SET a_carid = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_carid = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        '// desk bordro -----------------------------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tfrm & "bordro"
        SQLCMD = SQLCMD & " SET a_cariid = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cariid = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        '// desk emnt_stkhmas -----------------------------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tfrm & "emnt_stkhmas"
        SQLCMD = SQLCMD & " SET a_cariid = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cariid = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        '// desk flistem -----------------------------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tfrm & "flistem"
        SQLCMD = SQLCMD & " SET a_c_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_c_id = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        '// desk icra -----------------------------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tfrm & "icra"
        SQLCMD = SQLCMD & " SET a_cari = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)


        '// mnu Adisyon  -----------------------------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tfrm & "men_adisyon"
        SQLCMD = SQLCMD & " SET a_cid = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cid = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        '// mnu adsiyon kapatma  -----------------------------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tfrm & "men_adskapat"
        SQLCMD = SQLCMD & " SET a_cid = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cid = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        '// mnu cari tahsil yöntemleri  -----------------------------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tfrm & "men_caritahsil"
        SQLCMD = SQLCMD & " SET a_cid = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cid = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        '// sube tahsilat makasına  -----------------------------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tfrm & "sube"
        SQLCMD = SQLCMD & " SET a_cari_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari_id = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        '// teklif bilgileri -------------------------------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tfrm & "Teklifdet"
        SQLCMD = SQLCMD & " SET a_cari_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari_id = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)

        SQLCMD = ""
        SQLCMD = "Update " & KUL.tfrm & "Teklifmas"
        SQLCMD = SQLCMD & " SET a_cari_id = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cari_id = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)


        '// Üretim Planı-----------------------------------------------------------------------
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tfrm & "urtplmas"
        SQLCMD = SQLCMD & " SET a_cid = " & HEDEF_ID & ""
        SQLCMD = SQLCMD & " WHERE a_cid = " & KAYNAK_ID & ""
        Call SQL_KOS(SQLCMD, False)


        '// cari edeki puanlamayı HEDEF ye aktar ----------------------------------------------------------------------

        SQLCMD = "SELECT a_cid, a_tip, a_sira, a_fattur, a_fatid, a_fattar, a_fattutar, a_fatodtur, a_kpuan, a_hpuan, a_kytl, a_hytl"
        SQLCMD = SQLCMD & " FROM " & KUL.tfrm & "puancari"
        SQLCMD = SQLCMD & " WHERE a_cid = " & KAYNAK_ID & ""

        ' Loads every points row of the source into DESDO. The copy loop works from this in-memory
        ' table, so rows inserted for the target are not re-read as source rows.
        DESDO = SQL_TABLO(SQLCMD, "T", False, False, False)

        For SAY = 0 To DESDO.Rows.Count - 1

            ' The next a_sira is queried again on every pass, per a_tip, because each insert
            ' raises the target's maximum. For example, if the target has a_tip 1 rows up to
            ' a_sira 3 and the source has two a_tip 1 rows, the first copy gets 4 and the second
            ' reads a maximum of 4 and gets 5.
            SQLCMD = "SELECT MAX(a_sira) AS EB"
            SQLCMD = SQLCMD & " FROM " & KUL.tfrm & "puancari"
            SQLCMD = SQLCMD & " WHERE (a_cid = " & HEDEF_ID & ") AND (a_tip = " & NULN(DESDO, SAY, "a_tip") & ")"

            DESDO2 = SQL_TABLO(SQLCMD, "T", False, False, False)

            S_SIRA = NULN(DESDO2, 0, "EB") + 1

            '--------------------------------------------------------------
            SQLCMD = "INSERT INTO " & KUL.tfrm & "puancari (a_cid, a_tip, a_sira, a_fattur, a_fatid, a_fattar, a_fattutar, a_fatodtur, a_kpuan, a_hpuan, a_kytl, a_hytl)"
            SQLCMD = SQLCMD & " VALUES "
            SQLCMD = SQLCMD & " ( "
            SQLCMD = SQLCMD & " " & HEDEF_ID & ", "               'a_cid
            SQLCMD = SQLCMD & " " & NULN(DESDO, SAY, "a_tip") & ", "                 'a_tip
            SQLCMD = SQLCMD & " " & S_SIRA & ", "                 'a_sira 
            SQLCMD = SQLCMD & " " & NULN(DESDO, SAY, "a_fattur") & ", "                 'a_fattur
            SQLCMD = SQLCMD & " " & NULN(DESDO, SAY, "a_fatid") & ", "                 'a_fatid 
            SQLCMD = SQLCMD & " '" & TTAR.TR2UK(NULA(DESDO, SAY, "a_fattar")) & "', "              'a_fattar 
            SQLCMD = SQLCMD & " " & NULD(DESDO, SAY, "a_fattutar") & ", "                 'a_fattutar
            SQLCMD = SQLCMD & " " & NULN(DESDO, SAY, "a_fatodtur") & ", "                 'a_fatodtur 
            SQLCMD = SQLCMD & " " & NULD(DESDO, SAY, "a_kpuan") & ", "                 'a_kpuan 
            SQLCMD = SQLCMD & " " & NULD(DESDO, SAY, "a_hpuan") & ", "                 'a_hpuan 
            SQLCMD = SQLCMD & " " & NULD(DESDO, SAY, "a_kytl") & ", "                 'a_kytl 
            SQLCMD = SQLCMD & " " & NULD(DESDO, SAY, "a_hytl") & " "                  'a_hytl 
            SQLCMD = SQLCMD & " ) "

            Call SQL_KOS(SQLCMD, False)

        Next

        SQLCMD = ""
        ' Runs only after the loop, so the source's points are removed once every copy has been
        ' issued. The copies on the target stay.
        SQLCMD = "DELETE "
        SQLCMD = SQLCMD & " FROM " & KUL.tfrm & "puancari"
        SQLCMD = SQLCMD & " WHERE a_cid = " & KAYNAK_ID & ""

        Call SQL_KOS(SQLCMD, False)

        '//-----------------------------------------------------
        '//cari toplamları yaz
        Call CARI_KART_TOPLAM(HEDEF_ID)
        ' Totals are rewritten for both accounts because the movements and points of both changed:
        ' the target gained them and the source lost them.
        Call CARI_KART_TOPLAM(KAYNAK_ID)
        '//-----------------------------------------------------

        Call FARE(Me, 0)

        ' Shown once all statements above have been issued, then focus returns to the source box
        ' for another merge.
        Call SORU("Bilgi", "Cari hareket aktarım işlemi tamamlandı", "T")
        TextBox1.Focus()

    End Sub


End Class
