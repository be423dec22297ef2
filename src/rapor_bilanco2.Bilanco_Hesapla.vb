' Lets the user add, edit and delete the lines of the malitablobil table for the master record in
' KKON.Tag, and recomputes the a_caridon value of every line. XGrid2 holds the lines with a_tur 1
' and XGrid3 the lines with a_tur 2. The edit panel GroupBox1 learns which side it is editing from
' LBL_TUR.Text. Bilanco_Hesapla processes side 1 and then side 2, and each side runs in a fixed
' order: Hesap lines are filled from mizdet sums over the chosen dates, Grup lines then add up
' Hesap lines, and Formül lines combine values already written. The XGrid2 and XGrid3 handlers and
' Bilanco_Hesapla all return early when Val(KKON.Tag) is 0.
Imports eyaz.eyazdll4

Partial Public Class rapor_bilanco2
    Inherits System.Windows.Forms.Form

    Private Sub XGrid3_XGrid_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles XGrid3.XGrid_DoubleClick 'grid bilgilerini kutuya ekler
        Dim DT_HB, DT_HBH As New DataTable
        Dim sql As String
        If Val(KKON.Tag) = 0 Then Exit Sub

        Dim _id As Long
        ' If the selected row can't be read, _id falls back to 0, and the lookup below still runs
        ' with a_id = 0.
        Try
            _id = NULN(XGrid3, XGrid3.X_Secili_Satir, "a_id")
        Catch ex As Exception
            _id = 0
        End Try
        sql = ""

        sql = "Select a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul, a_isltur"
        sql += " From " & KUL.tfrm & "malitablobil"
        ' a_tur is fixed at 2 because this handler only edits lines shown in XGrid3.
        sql += " Where a_tur = 2 and a_id =" & _id & " and a_mid = " & Val(KKON.Tag) & ""
        DT_HB = SQL_TABLO(sql, "T", False, False, False)
        ' A line that no longer exists gets a warning and a Grid_Yukle(2) call, and the panel
        ' stays closed.
        If DT_HB.Rows.Count = 0 Then
            MKUTU("Düzeltimek İstenilenm Kayıt Bulunamadı", "T", "Uyarı")
            Grid_Yukle(2)
            Exit Sub
        End If

        ' The panel is cleared before it is filled, so fields and XGrid5 rows from a previous edit
        ' don't survive.
        GroupBox_Temizle()

        K_ID.Text = NULN(DT_HB, 0, "a_id")
        LBL_TUR.Text = NULN(DT_HB, 0, "a_tur")
        TM_BKod.Metin.Text = NULA(DT_HB, 0, "a_kod")
        TM_BAdi.Metin.Text = NULA(DT_HB, 0, "a_adi")

        ' a_hestur is compared with Sozlukde_Bul results in the current L_LISAN, giving CB_Tur
        ' index 0 to 3. A stored value that matches no label leaves CB_Tur as GroupBox_Temizle set
        ' it. Bilanco_Hesapla filters on the literal words instead.
        Select Case NULA(DT_HB, 0, "a_hestur")

            Case Sozlukde_Bul("Grup", L_LISAN)
                CB_Tur.SelectedIndex = 0
            Case Sozlukde_Bul("Hesap", L_LISAN)
                CB_Tur.SelectedIndex = 1
            Case Sozlukde_Bul("Formül", L_LISAN)
                CB_Tur.SelectedIndex = 2
                ' Only formula lines load their formula rows, by side and id.
                formul_goster(NULN(DT_HB, 0, "a_tur"), NULN(DT_HB, 0, "a_id"))
            Case Sozlukde_Bul("Açıklama", L_LISAN)
                CB_Tur.SelectedIndex = 3
        End Select


        ' a_hestip maps to CB_HTip indexes 0 to 4 in the same way. These are the words that
        ' Bilanco_Hesapla uses to pick which mizdet sum a Hesap line receives.
        Select Case NULA(DT_HB, 0, "a_hestip")
            Case Sozlukde_Bul("Bakiye", L_LISAN)
                CB_HTip.SelectedIndex = 0
            Case Sozlukde_Bul("Borç", L_LISAN)
                CB_HTip.SelectedIndex = 1
            Case Sozlukde_Bul("Alacak", L_LISAN)
                CB_HTip.SelectedIndex = 2
            Case Sozlukde_Bul("Borç Bakiyesi", L_LISAN)
                CB_HTip.SelectedIndex = 3
            Case Sozlukde_Bul("Alacak Bakiyesi", L_LISAN)
                CB_HTip.SelectedIndex = 4
        End Select

        ' a_isltur holds 1 or -1, the multiplier that Bilanco_Hesapla applies when a group adds up
        ' its accounts. Any other value leaves CB_Islem unchanged.
        Select Case NULN(DT_HB, 0, "a_isltur")
            Case 1
                CB_Islem.SelectedIndex = 0
            Case -1
                CB_Islem.SelectedIndex = 1
        End Select

        sql = ""
        sql = "SELECT a_id, a_kod, a_adi"
        sql += " FROM " & KUL.tfrm & "muhpln"
        ' a_hesid stores the account's code (muhpln.a_kod), not its id. The matching muhpln a_id
        ' is kept in TM_HKod.Metin.Tag.
        sql += " WHERE a_kod = N'" & Replace(NULA(DT_HB, 0, "a_hesid"), "'", "''") & "'"
        DT_HBH = SQL_TABLO(sql, "T", False, False, False)

        TM_HKod.Metin.Text = NULA(DT_HBH, 0, "a_kod")
        TM_HKod.Metin.Tag = NULN(DT_HBH, 0, "a_id")
        Lbl_hesapAdi.Text = NULA(DT_HBH, 0, "a_adi")

        GroupBox1.Visible = True

    End Sub

    Private Sub XGrid1_XGrid_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles XGrid1.XGrid_DoubleClick
        Button4.PerformClick()

    End Sub
    Private Sub XGrid2_XGrid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles XGrid2.XGrid_KeyDown
        If Val(KKON.Tag) = 0 Then Exit Sub

        ' Insert opens an empty panel marked for side 1. Because K_ID is left empty, the panel
        ' starts a new line rather than editing an existing one.
        If e.KeyCode = Keys.Insert Then
            GroupBox_Temizle()
            LBL_TUR.Text = 1
            GroupBox1.Visible = True

        ElseIf e.KeyCode = Keys.Delete Then
            If MKUTU("Seçilen Hesap Satırını Silmek İstiyormusunuz?", "HE", "Uyarı") = (XL_Hayir) Then Exit Sub
            Dim _id As Long
            Dim _kod As String
            ' If the selected row can't be read, nothing is deleted.
            Try
                _id = NULN(XGrid2, XGrid2.X_Secili_Satir, "a_id")
                _kod = NULA(XGrid2, XGrid2.X_Secili_Satir, "a_kod")
            Catch ex As Exception
                Exit Sub
            End Try
            Detay_Sil(_id, _kod, 1)

        End If

    End Sub
    ''' <summary>
    ''' Refuses the delete when any line of the same master has an a_kod that starts with KOD
    ''' followed by a dot. For example, deleting "1" is blocked by "1.01" but not by "10". The child
    ''' check has no a_tur filter, so a child on the other side also blocks the delete.
    ''' </summary>
    Private Sub Detay_Sil(ByVal IDD As Long, ByVal KOD As String, ByVal Tur As Integer)
        Dim DT_Sil As New DataTable
        Dim sql As String

        sql = ""
        sql = "SELECT a_mid, a_id, a_tur, a_kod, a_adi"
        sql += " FROM " & KUL.tfrm & "malitablobil"
        sql += " WHERE a_kod LIKE N'" & Replace(KOD, "'", "''") & ".%' " & " AND a_mid=" & Val(KKON.Tag)
        DT_Sil = SQL_TABLO(sql, "T", False, False, False)
        If DT_Sil.Rows.Count <> 0 Then
            MKUTU("Detay Satırları Olan Hesap Bilgisi Silinemez", "T", "Uyarı")
            Exit Sub
        End If

        sql = "DELETE FROM " & KUL.tfrm & "malitablobil"
        ' Both deletes filter on a_tur. Only the line with this a_id on the given side is removed,
        ' along with its formula rows.
        sql += " WHERE a_id =" & IDD & " AND a_mid=" & Val(KKON.Tag) & " AND a_tur=" & Tur
        ' Formula rows are removed, and the grid reloaded, only when the line delete reports
        ' success.
        If SQL_KOS(sql, False) = True Then
            sql = "DELETE FROM " & KUL.tfrm & "maliformulbil"
            sql += " WHERE a_id =" & IDD & " AND a_mid=" & Val(KKON.Tag) & " AND a_tur=" & Tur

            SQL_KOS(sql, False)

            ' Only Tur values 1 to 3 trigger a reload.
            Select Case Tur
                Case 1
                    Grid_Yukle(1)
                Case 2
                    Grid_Yukle(2)
                Case 3
                    Grid_Yukle(3)
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Resets every panel field and empties XGrid5 by selecting and deleting all of its rows. The
    ''' Tag values become empty strings rather than ids.
    ''' </summary>
    Private Sub GroupBox_Temizle()
        TM_BAdi.Metin.Text = ""
        TM_BKod.Metin.Text = ""
        K_ID.Text = ""
        TM_HKod.Metin.Text = ""
        TM_HKod.Metin.Tag = ""

        Tmetin3.Metin.Text = ""
        Tmetin3.Metin.Tag = ""
        Label10.Text = ""

        Lbl_hesapAdi.Text = ""

        XGrid5.GridView1.SelectAll()
        XGrid5.GridView1.DeleteSelectedRows()

        CB_Tur.SelectedValue = 0

        TM_BKod.Focus()


    End Sub
    Private Sub XGrid3_XGrid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles XGrid3.XGrid_KeyDown
        If Val(KKON.Tag) = 0 Then Exit Sub
        ' Same flow as the XGrid2 handler, but for side 2.
        If e.KeyCode = Keys.Insert Then
            GroupBox_Temizle()
            LBL_TUR.Text = 2
            GroupBox1.Visible = True

        End If

        If e.KeyCode = Keys.Delete Then
            If MKUTU("Seçilen Hesap Satırını Silmek İstiyormusunuz?", "HE", "Uyarı") = (XL_Hayir) Then Exit Sub
            Dim _id As Long
            Dim _kod As String
            Try
                _id = NULN(XGrid3, XGrid3.X_Secili_Satir, "a_id")
                _kod = NULA(XGrid3, XGrid3.X_Secili_Satir, "a_kod")
            Catch ex As Exception
                Exit Sub
            End Try
            Detay_Sil(_id, _kod, 2)
        End If

    End Sub

    ''' <summary>
    ''' Recomputes a_caridon for all lines of the master over the TbTarih1–TbTarih2 range, then
    ''' stores that range on the lines.
    ''' </summary>
    Private Sub Bilanco_Hesapla()
        Dim sql As String
        Dim DT_BILANCO, DT_BHESAP As New DataTable
        Dim DT_HAREKETET As New DataTable

        Dim DT_ATLAYICI As New DataTable
        Dim I_K As Long = 0
        Dim I_B As Long = 0
        Dim I_F As Long = 0

        Dim BHESAP As Double
        Dim BAKIYE As Double
        Dim FBAKIYE As Double

        Dim HESAP_KODU As String
        Dim ISLEM_TURU As String
        Dim tur As Byte
        If Val(KKON.Tag) = 0 Then Exit Sub

        ' Both dates are required. "__.__.____" is the text of an empty date mask.
        If Me.TbTarih1.TextBox1.Text = "__.__.____" Or Me.TbTarih1.TextBox1.Text = "" Then
            SORU("Dikkat", "Lütfen Başlangıç Tarihini Giriniz!!!", "T")
            TbTarih1.Focus()
            Exit Sub
        ElseIf Me.TbTarih2.TextBox1.Text = "__.__.____" Or Me.TbTarih2.TextBox1.Text = "" Then
            SORU("Dikkat", "Lütfen Bitiş Tarihini Giriniz!!!", "T")
            TbTarih2.Focus()
            Exit Sub
        End If

        sql = ""
        sql = "SELECT a_mid, a_tur, a_hesap"
        sql += " FROM " & KUL.tfrm & "malitablobil"
        ' a_hesap = 1 is set on each Hesap line written by an earlier run, so finding any such
        ' line triggers the confirmation.
        sql += " WHERE (a_mid = " & Val(Me.KKON.Tag) & ") AND (a_tur IN (1,2))  AND (a_hesap = 1)"

        DT_BILANCO = SQL_TABLO(sql, "T", False, False, False)
        If DT_BILANCO.Rows.Count <> 0 Then
            If SORU("Dikkat!!", "Hesaplama İşlemi Daha Önce Yapılmış!!Tekrar Hesaplamak İstiyormusunuz?", "HE") = (XL_Hayir) Then Exit Sub
        End If

        Button7_Click(New System.Object, New System.EventArgs)
        ' FARE(Me, 1) here is paired with FARE(Me, 0) after the completion message.
        FARE(Me, 1)
        ' Side 1 takes its rows from XGrid2's data and side 2 from XGrid3's, and each side
        ' finishes all three steps before the next side begins.
        For tur = 1 To 2
            If tur = 1 Then DT_ATLAYICI = XGrid2.DataSource
            If tur = 2 Then DT_ATLAYICI = XGrid3.DataSource

            For I_F = 0 To DT_ATLAYICI.Rows.Count - 1
                ' Grid columns are read by position: 5 holds the line type, 0 the a_id and 4 the
                ' value copied into a_caridon. Reordering the grid's source columns changes what
                ' gets written.
                If DT_ATLAYICI.Rows(I_F)(5) = "Hesap" Then
                    ' The cell text is converted to Double implicitly.
                    Dim _id As Double = DT_ATLAYICI.Rows(I_F)(0).ToString
                    Dim _onceki As Double = DT_ATLAYICI.Rows(I_F)(4).ToString

                    sql = ""
                    sql = "Update " & KUL.tfrm & "malitablobil"
                    sql += " set a_caridon = " & _onceki
                    sql += " WHERE (a_mid = " & Val(Me.KKON.Tag) & ") AND (a_id = " & _id & ") AND (a_tur = " & tur & " )"

                    If SQL_KOS(sql) Then
                        _id = 0
                        _onceki = 0
                    End If

                End If

            Next
            sql = "" 'HESAP
            sql = "SELECT a_hesid, a_hestip, a_id, a_caridon"
            sql += " FROM " & KUL.tfrm & "malitablobil"
            ' Only lines whose stored a_hestur is literally "Hesap" are computed here.
            sql += " WHERE (a_mid = " & Val(Me.KKON.Tag) & ") AND (a_tur = " & tur & " ) AND (a_hestur = N'Hesap')"
            sql += " ORDER BY a_hesid"

            DT_BILANCO = SQL_TABLO(sql, "T", False, False, False)
            If DT_BILANCO.Rows.Count <> 0 Then
                For I_K = 0 To DT_BILANCO.Rows.Count - 1

                    sql = ""
                    ' a_bbakiye is a_borc minus a_alacak, and a_abakiye is the reverse. The code
                    ' filter is a plain prefix, so a_hesid "120" picks up "120.01" and also
                    ' "1201". mizdet.a_kod joins to muhpln.a_id, not to muhpln.a_kod, and BETWEEN
                    ' includes both end dates.
                    sql = "SELECT SUM(" & KUL.tper & "mizdet.a_borc) AS a_borc, SUM(" & KUL.tper & "mizdet.a_alacak) AS a_alacak, "
                    sql += " SUM(" & KUL.tper & "mizdet.a_borc - " & KUL.tper & "mizdet.a_alacak) AS a_bbakiye, SUM(" & KUL.tper & "mizdet.a_alacak - " & KUL.tper & "mizdet.a_borc) "
                    sql += " AS a_abakiye"
                    sql += " FROM " & KUL.tper & "mizdet INNER JOIN"
                    sql += " " & KUL.tfrm & "muhpln ON " & KUL.tper & "mizdet.a_kod = " & KUL.tfrm & "muhpln.a_id"
                    sql += " WHERE (" & KUL.tper & "mizdet.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "' AND N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text) & "' AND "
                    sql += " (" & KUL.tfrm & "muhpln.a_kod LIKE N'" & Replace(NULA(DT_BILANCO, I_K, "a_hesid"), "'", "''") & "%'))"

                    DT_BHESAP = SQL_TABLO(sql, "T", False, False, False)
                    If DT_BHESAP.Rows.Count = 0 Then
                        Continue For
                    End If

                    ' a_hestip chooses which sum the line receives. "Bakiye" gives the size of the
                    ' difference between the sums after kurus on each, with the sign dropped:
                    ' a_borc 150 and a_alacak 400 give 250, and the same figures swapped also give
                    ' 250.
                    If (NULA(DT_BILANCO, I_K, "a_hestip") = "Alacak") Then
                        BHESAP = NULD(DT_BHESAP, 0, "a_alacak")
                    ElseIf (NULA(DT_BILANCO, I_K, "a_hestip") = "Borç") Then
                        BHESAP = NULD(DT_BHESAP, 0, "a_borc")
                    ElseIf (NULA(DT_BILANCO, I_K, "a_hestip") = "Borç Bakiyesi") Then
                        BHESAP = NULD(DT_BHESAP, 0, "a_bbakiye")
                    ElseIf (NULA(DT_BILANCO, I_K, "a_hestip") = "Alacak Bakiyesi") Then
                        BHESAP = NULD(DT_BHESAP, 0, "a_abakiye")
                    ElseIf (NULA(DT_BILANCO, I_K, "a_hestip") = "Bakiye") Then
                        If kurus(NULD(DT_BHESAP, 0, "a_alacak"), 2) > kurus(NULD(DT_BHESAP, 0, "a_borc"), 2) Then
                            BHESAP = kurus(NULD(DT_BHESAP, 0, "a_alacak"), 2) - kurus(NULD(DT_BHESAP, 0, "a_borc"), 2)
                        ElseIf kurus(NULD(DT_BHESAP, 0, "a_borc"), 2) > kurus(NULD(DT_BHESAP, 0, "a_alacak"), 2) Then
                            BHESAP = kurus(NULD(DT_BHESAP, 0, "a_borc"), 2) - kurus(NULD(DT_BHESAP, 0, "a_alacak"), 2)
                        ElseIf kurus(NULD(DT_BHESAP, 0, "a_borc"), 2) = kurus(NULD(DT_BHESAP, 0, "a_alacak"), 2) Then
                            BHESAP = 0
                        End If
                    End If
                    BHESAP = kurus(BHESAP, 2)
                    sql = ""
                    sql = "Update " & KUL.tfrm & "malitablobil"
                    ' Writing a_hesap = 1 is what the check before the loop looks for on the next
                    ' run.
                    sql += " SET a_caridon = " & BHESAP & ", a_hesap = 1"
                    sql += " WHERE (a_mid = " & Val(Me.KKON.Tag) & ") AND (a_id = " & NULD(DT_BILANCO, I_K, "a_id") & ") AND (a_tur = " & tur & " )"

                    If SQL_KOS(sql) Then BHESAP = 0

                Next
            End If
            sql = "" 'GRUP
            sql = "SELECT a_id, a_kod"
            sql += " FROM " & KUL.tfrm & "malitablobil"
            sql += " WHERE (a_mid = " & Val(Me.KKON.Tag) & ") AND (a_tur = " & tur & " ) AND (a_hestur = N'Grup')"
            ' A group adds only Hesap lines, never other groups, so processing groups in code
            ' order doesn't change any result.
            sql += " ORDER BY a_kod"

            DT_BILANCO = SQL_TABLO(sql, "T", False, False, False)

            If DT_BILANCO.Rows.Count <> 0 Then

                For I_B = 0 To DT_BILANCO.Rows.Count - 1
                    sql = ""
                    sql = "SELECT SUM(a_caridon * a_isltur) AS toplam"
                    sql += " FROM " & KUL.tfrm & "malitablobil"
                    ' Only Hesap lines are summed, each multiplied by its a_isltur. A group never
                    ' adds nested group lines, only the accounts whose a_kod starts with its own
                    ' code plus a dot. For example, 300 with a_isltur 1 and 100 with a_isltur -1 give 200.
                    sql += " WHERE (a_mid = " & Val(Me.KKON.Tag) & ") AND (a_tur = " & tur & " ) AND (a_hestur = N'Hesap') AND (a_kod LIKE N'" & Replace(Trim(NULA(DT_BILANCO, I_B, "a_kod")), "'", "''") & ".%')"

                    DT_BHESAP = SQL_TABLO(sql, "T", False, False, False)
                    If DT_BHESAP.Rows.Count = 0 Then
                        Continue For
                    End If

                    ' The SUM comes back from the database and is passed through kurus before it
                    ' is stored.
                    BAKIYE = kurus(NULD(DT_BHESAP, 0, "toplam"), 2)

                    sql = ""
                    sql = "Update " & KUL.tfrm & "malitablobil"
                    sql += " set a_caridon = " & BAKIYE & ""
                    sql += " WHERE (a_mid = " & Val(Me.KKON.Tag) & ") AND (a_id = " & NULN(DT_BILANCO, I_B, "a_id") & ") AND (a_tur = " & tur & " )"

                    If SQL_KOS(sql) Then BAKIYE = 0

                Next
            End If
            sql = "Select" & " a_id"
            sql += " FROM " & KUL.tfrm & "malitablobil"
            sql += " WHERE (a_mid = " & Val(Me.KKON.Tag) & ") AND (a_tur = " & tur & " ) AND (a_hestur = N'Formül')"

            DT_BILANCO = SQL_TABLO(sql, "T", False, False, False)
            If DT_BILANCO.Rows.Count <> 0 Then

                For I_F = 0 To DT_BILANCO.Rows.Count - 1
                    sql = ""
                    ' Each formula row names a line code in a_islid and an operator in a_isltur.
                    ' The operator here is the text "+" or "-", unlike the 1 or -1 stored in
                    ' malitablobil.
                    sql = "SELECT a_islid, a_isltur"
                    sql += " FROM " & KUL.tfrm & "maliformulbil"
                    sql += " WHERE (a_mid = " & Val(Me.KKON.Tag) & ") AND (a_id = " & NULN(DT_BILANCO, I_F, "a_id") & ") AND (a_tur = " & tur & " )"
                    DT_BHESAP = SQL_TABLO(sql, "T", False, False, False)
                    If DT_BHESAP.Rows.Count <> 0 Then

                        For I_K = 0 To DT_BHESAP.Rows.Count - 1

                            HESAP_KODU = Trim(NULA(DT_BHESAP, I_K, "a_islid"))
                            ISLEM_TURU = NULA(DT_BHESAP, I_K, "a_isltur")

                            sql = ""
                            sql = "SELECT a_kod, a_caridon"
                            sql += " FROM " & KUL.tfrm & "malitablobil"
                            ' A formula may reference a line of any type on the same side. It
                            ' reads that line's a_caridon as it stands at this point, after the
                            ' Hesap and Grup steps.
                            sql += " WHERE (a_mid = " & Val(Me.KKON.Tag) & ") AND (a_tur = " & tur & " ) AND (a_kod = N'" & Replace(HESAP_KODU, "'", "''") & "')"
                            DT_HAREKETET = SQL_TABLO(sql, "T", False, False, False)

                            ' A referenced code with no line on this side adds nothing.
                            If DT_HAREKETET.Rows.Count = 0 Then Continue For

                            ' Any operator other than "+" or "-" is skipped. For example, "+" on a
                            ' line holding 500 and "-" on a line holding 200 give 300.
                            If (ISLEM_TURU = "-") Then
                                FBAKIYE = FBAKIYE - NULD(DT_HAREKETET, 0, "a_caridon")
                            ElseIf (ISLEM_TURU = "+") Then
                                FBAKIYE = FBAKIYE + NULD(DT_HAREKETET, 0, "a_caridon")
                            End If

                        Next

                        ' FBAKIYE builds up across all rows of one formula and is set back to 0
                        ' after a successful update, so the next formula starts from zero.
                        FBAKIYE = kurus(FBAKIYE, 2)

                        sql = ""
                        sql = "Update " & KUL.tfrm & "malitablobil"
                        sql += " set a_caridon = " & FBAKIYE & ""
                        sql += " WHERE (a_mid = " & Val(Me.KKON.Tag) & ") AND (a_tur = " & tur & " ) AND (a_id = " & NULN(DT_BILANCO, I_F, "a_id") & ") AND (a_hestur = N'Formül')"

                        If SQL_KOS(sql) Then FBAKIYE = 0
                    End If

                Next
            End If
        Next
        sql = ""
        sql = "Update " & KUL.tfrm & "malitablobil"
        ' The date range is stored on every line of the master, on both sides.
        sql += " SET a_bastar = N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "', a_bittar = N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text) & "'"
        sql += " WHERE a_mid = " & Val(Me.KKON.Tag) & ""
        SQL_KOS(sql)

        SORU("Dikkat!!!", "Hesaplama İşlemi Tamamlandı!!!!", "T")
        FARE(Me, 0)

        Grid_Yukle(4)

    End Sub


End Class
