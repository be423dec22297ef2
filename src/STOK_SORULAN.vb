' Manages customer stock inquiry records kept in the stoksoru table, whose name is prefixed by
' eyazdll4.KUL.tfrm. Selected XGrid1 rows can be deleted, given a fixed a_durum status from the
' context menu, or queued as text messages in tbl_smsgon. Rows held in TABLO are written back one
' UPDATE at a time, and a date-range query groups and counts inquiries into XGrid2. The
' Xgrid*_yukle routines build each grid's columns, and the field names they use must match the
' names read through X_NULA and the SELECT aliases. Enter and F-keys move focus and open picker
' dialogs, and the SW flag stops edits made in code from triggering a row update for each cell.
Imports DevExpress.XtraEditors.Controls
Imports eyaz

Partial Public Class STOK_SORULAN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Source for Button5: each row is sent back as one UPDATE keyed by its a_id. It must be
    ''' assigned before Button5 is clicked, because a Nothing table throws as soon as Rows is read.
    ''' </summary>
    Public TABLO As DataTable

    ''' <summary>
    ''' Set to True while XGrid1_XGrid_But_Click writes a_kod and a_adi, so
    ''' XGrid1_XGrid_CellValueChanged skips Satir_Guncelle for each write. Satir_Guncelle is then
    ''' called once, after both values are in place.
    ''' </summary>
    Public SW As Boolean

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TNsayi1 As eyaz.TNsayi
    ''' <summary>
    ''' Grid that Button8 reads when the tab at index 2 is selected; its columns come from
    ''' Xgrid3_yukle.
    ''' </summary>
    Friend WithEvents XGrid3 As eyaz.XGrid

#Region "Butonlar"


    ''' <summary>
    ''' Deletes every selected XGrid1 row from stoksoru, sending one DELETE per row matched on a_id,
    ''' then runs Button1_Click with the same arguments.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim cumle As String
        Dim L As Int64 = 0

        ' The loop only sends SQL and never removes grid rows, so row indices and selection stay
        ' stable for the whole pass.
        For L = 0 To XGrid1.RowCount - 1
            If XGrid1.Rows(L).Selected = True Then
                cumle = ""
                cumle = "DELETE FROM " & eyazdll4.KUL.tfrm & "stoksoru"
                ' Doubling single quotes keeps the value inside the N'' literal. For example,
                ' O'Neil is sent as N'O''Neil'.
                cumle &= " WHERE (a_id = N'" & Replace(XGrid1.X_NULA(L, "a_id"), "'", "''") & "')"
                eyazdll4.SQL_KOS(cumle, False)
            End If
        Next

        Button1_Click(sender, e)

    End Sub
    ''' <summary>
    ''' Writes a_kod, a_adi, a_kisi, a_not and a_yayinevi of every TABLO row back to stoksoru, using
    ''' the row's a_id as the key. An empty table sends no statements, but the confirmation message
    ''' still appears.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim cumle As String
        Dim A As Int64
        For A = 0 To TABLO.Rows.Count - 1
            cumle = ""
            cumle = "Update " & eyazdll4.KUL.tfrm & "stoksoru"
            cumle = cumle & " SET "
            cumle = cumle & " a_kod = N'" & Replace(eyazdll4.NULA(TABLO, A, "a_kod"), "'", "''") & "', "
            cumle = cumle & " a_adi = N'" & Replace(eyazdll4.NULA(TABLO, A, "a_adi"), "'", "''") & "', "
            cumle = cumle & " a_kisi = N'" & Replace(eyazdll4.NULA(TABLO, A, "a_kisi"), "'", "''") & "', "
            cumle = cumle & " a_not =  N'" & Replace(eyazdll4.NULA(TABLO, A, "a_not"), "'", "''") & "', "
            cumle = cumle & " a_yayinevi =  N'" & Replace(eyazdll4.NULA(TABLO, A, "a_yayinevi"), "'", "''") & "' "
            cumle = cumle & " WHERE (a_id = N'" & Replace(eyazdll4.NULA(TABLO, A, "a_id"), "'", "''") & "')"
            eyazdll4.SQL_KOS(cumle, False)
        Next
        ' The result of SQL_KOS is ignored in the loop, so this message is shown after the last
        ' row whether or not each UPDATE succeeded.
        eyazdll4.SORU("Bilgi", "Kayıt Tamamlandı", "T")
        TextBox7.Focus()
    End Sub

    ''' <summary>
    ''' Counts stoksoru rows for each distinct a_adi, a_yayinevi and a_yazar whose a_tarih lies
    ''' between the two date boxes. SQL BETWEEN includes both bounds. The grouped result is bound
    ''' straight to XGrid2, whose columns Xgrid2_yukle defines with these same names, including the
    ''' a_adet alias.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim II As New DataTable
        Dim cumle As String

        cumle = ""
        cumle = "SELECT a_adi, a_yayinevi, a_yazar, COUNT(a_id) AS a_adet"
        cumle = cumle & " FROM " & eyazdll4.KUL.tfrm & "stoksoru"
        ' Each bound goes through eyazdll4.TTAR.TR2UK before it is quoted, so the dates are
        ' compared in the form that function returns rather than as typed.
        cumle = cumle & " WHERE(a_tarih Between N'" & Replace(eyazdll4.TTAR.TR2UK(Ttextbox1.TextBox1.Text), "'", "''") & "' And N'" & Replace(eyazdll4.TTAR.TR2UK(Ttextbox2.TextBox1.Text), "'", "''") & "')"
        cumle = cumle & " GROUP BY a_adi, a_yayinevi, a_yazar"

        II = eyazdll4.SQL_TABLO(cumle, "TABLO", False, False, False)
        XGrid2.DataSource = (II)


    End Sub

#End Region

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        ' ChrW(13) is the Enter key. Setting Handled stops the TextBox from processing the key
        ' before focus moves on.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            e.Handled = True
            TNsayi1.Focus()
        End If
    End Sub

    Private Sub ara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ara.Click
        ' Button9 is shown only when the selected search mode equals the localized text for "Cari
        ' Kodu" or "Stok Kodu" in the current L_LISAN. Both lookups run on each call, because Or
        ' does not short-circuit.
        If ara.Text = eyazdll4.Sozlukde_Bul("Cari Kodu", eyazdll4.L_LISAN) Or ara.Text = eyazdll4.Sozlukde_Bul("Stok Kodu", eyazdll4.L_LISAN) Then
            Button9.Visible = True
        Else
            Button9.Visible = False
        End If

    End Sub
    Private Sub ara_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ara.SelectedIndexChanged
        ' Repeats the Click rule so that changing the selection with the keyboard updates Button9
        ' the same way.
        If ara.Text = eyazdll4.Sozlukde_Bul("Cari Kodu", eyazdll4.L_LISAN) Or ara.Text = eyazdll4.Sozlukde_Bul("Stok Kodu", eyazdll4.L_LISAN) Then
            Button9.Visible = True

        Else
            Button9.Visible = False

        End If

    End Sub
    Private Sub ara_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ara.KeyPress

        ' Enter in the search-mode box moves focus to the search text box TextBox6, continuing the
        ' keyboard chain.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            e.Handled = True
            TextBox6.Focus()
        End If
    End Sub
    Private Sub TextBox6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        ' F3 opens a picker only in the two modes where Button9 is visible; in any other mode the
        ' key does nothing.
        If e.KeyCode = Keys.F3 Then
            If Button9.Visible = True Then
                Button9.PerformClick()
                TextBox6.Focus()
            End If
        End If
    End Sub
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
    End Sub

    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        ' Enter runs the Button1_Click handler directly, passing this TextBox as sender and the
        ' KeyPress arguments.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            e.Handled = True
            Button1_Click(sender, e)
        End If
    End Sub

    Private Sub STOK_SORULAN_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
    End Sub

    Private Sub TTel1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TTel1.Load
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        ' Opens the CARI_Y picker modally. Only a non-empty KOD fills TextBox7.Tag with the ID,
        ' TextBox7 with the code and TextBox3 with the name. Closing without a choice leaves all
        ' three unchanged, and the dialog is disposed after its values are read.
        Dim CAR As New CARI_Y
        CAR.ShowDialog()
        If CAR.KOD <> "" Then
            TextBox7.Tag = CAR.ID
            TextBox7.Text = CAR.KOD
            TextBox3.Text = CAR.ADI
        End If
        CAR.Dispose()
        TextBox7.Focus()
    End Sub
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged

    End Sub

    Private Sub TextBox7_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.LostFocus
        Dim idno As Int64 = 1
        ' Looks up a_id in the cari table by the typed a_kod. The id is kept in Tag, and a Val of
        ' 0 means no match.
        TextBox7.Tag = eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "cari", "a_kod", "a_id", TextBox7.Text)
        If Val(TextBox7.Tag) = 0 Then
            ' With unmatched text, CARI_H opens with that text prefilled, and its SONUC becomes
            ' the id. A result of 0 is replaced by 1, and an empty box also keeps idno at its
            ' starting value of 1. Either way an id of 1 is loaded.
            If TextBox7.Text <> "" Then
                Dim YENI As New CARI_H
                YENI.TextBox1.Text = TextBox7.Text
                TextBox7.Text = ""
                YENI.ShowDialog()
                idno = YENI.SONUC
                YENI.Dispose()
                If idno = 0 Then
                    idno = 1
                    TextBox7.Text = ""
                End If
            Else
                If idno = 0 Then
                    idno = 1
                End If
            End If
            ' Str(1) gives " 1", with a space reserved for the sign. Trim makes the Tag "1", so it
            ' matches the ID form that Button7 stores.
            TextBox7.Tag = Trim(Str(idno))
            ' Code, name and a_fgsm are all read back by id, so the boxes show the stored record
            ' rather than the typed text.
            TextBox7.Text = eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "cari", "a_id", "a_kod", idno)
            TextBox3.Text = eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "cari", "a_id", "a_adi", idno)
            TTel1.TextBox1.Text = eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "cari", "a_id", "a_fgsm", idno)
        Else
            ' On a match, the name is looked up by code and the phone by the id held in Tag.
            TextBox3.Text = eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "cari", "a_kod", "a_adi", TextBox7.Text)
            TTel1.TextBox1.Text = eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "cari", "a_id", "a_fgsm", Val(TextBox7.Tag))

        End If

    End Sub
    Private Sub TextBox7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        ' F3 opens the same cari picker as Button7. F5 replaces the code with the value from
        ' BARKOD_URET("EAN13").
        If e.KeyCode = Keys.F3 Then
            Button7_Click(sender, e)
            TextBox7.Focus()
        End If

        If e.KeyCode = Keys.F5 Then
            TextBox7.Text = eyazdll4.BARKOD_URET("EAN13")
            TextBox7.Focus()
        End If

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            ' Enter moves focus to Button3 instead of being handled by the TextBox, which also
            ' raises LostFocus and its cari lookup.
            e.Handled = True
            Button3.Focus()
        End If
    End Sub

    Private Sub TextBox7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.GotFocus
        ' Selecting all text on focus and on click lets a new code overwrite the old one.
        TextBox7.SelectAll()
    End Sub

    Private Sub TextBox7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.Click
        TextBox7.SelectAll()
    End Sub

    Private Sub TextBox2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus
        ' An empty TextBox2 clears TextBox5, both when focus enters it and when focus leaves it.
        If TextBox2.Text = "" Then TextBox5.Text = ""
    End Sub
    Private Sub TextBox2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        If TextBox2.Text = "" Then TextBox5.Text = ""
    End Sub

    Private Sub TextBox5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.GotFocus
        TextBox5.SelectAll()
    End Sub

    Private Sub TextBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.Click
        TextBox5.SelectAll()
    End Sub

    ''' <summary>
    ''' Queues one tbl_smsgon row for each selected row of the grid on the active tab: XGrid1 for
    ''' tab 0, XGrid3 for tab 2. Any other tab inserts nothing, but the message at the end still
    ''' appears. a_kisi becomes a_adi, a_telefon becomes a_gsm, and a_kod is a single space.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        Dim A As Int64 = 0
        Dim cumle As String = ""
        Dim CARIKODU As String = ""
        Dim ADSOYAD As String = ""
        Dim TELEFON As String = ""

        If TabControl1.SelectedIndex = 0 Then
            For A = 0 To XGrid1.RowCount - 1
                If XGrid1.Rows(A).Selected = True Then
                    ADSOYAD = XGrid1.X_NULA(A, "a_kisi")
                    TELEFON = XGrid1.X_NULA(A, "a_telefon")
                    cumle = ""
                    cumle = "INSERT INTO tbl_smsgon"
                    cumle &= " (a_kulid, a_kod, a_adi, a_gsm)"
                    ' KUL.KOD is placed without quotes, so it is sent as a numeric literal. Unlike
                    ' stoksoru, the tbl_smsgon name gets no tfrm prefix. SQL_KOS is called without
                    ' the False argument used elsewhere.
                    cumle &= " VALUES (" & eyazdll4.KUL.KOD & ", ' ', N'" & Replace(ADSOYAD, "'", "''") & "', N'" & Replace(TELEFON, "'", "''") & "')"
                    eyazdll4.SQL_KOS(cumle)
                End If
            Next

        End If

        If TabControl1.SelectedIndex = 2 Then
            For A = 0 To XGrid3.RowCount - 1
                If XGrid3.Rows(A).Selected = True Then
                    ADSOYAD = XGrid3.X_NULA(A, "a_kisi")
                    TELEFON = XGrid3.X_NULA(A, "a_telefon")
                    cumle = ""
                    cumle = "INSERT INTO tbl_smsgon"
                    cumle &= " (a_kulid, a_kod, a_adi, a_gsm)"
                    cumle &= " VALUES (" & eyazdll4.KUL.KOD & ", ' ', N'" & Replace(ADSOYAD, "'", "''") & "', N'" & Replace(TELEFON, "'", "''") & "')"
                    eyazdll4.SQL_KOS(cumle)
                End If
            Next

        End If


        eyazdll4.SORU("Dikkat!!!", "Mesajlar Oluşturuldu!!SMS Modülünden gönderebilirsiniz.", "T")

    End Sub

    ''' <summary>
    ''' In "Cari Kodu" mode, a CARI_Y choice fills TextBox6 with the code and its Tag with the id.
    ''' In "Stok Kodu" mode, STOK_Y opens with STU empty, and only the code is copied; Tag keeps its
    ''' earlier value.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        If ara.Text = eyazdll4.Sozlukde_Bul("Cari Kodu", eyazdll4.L_LISAN) Then
            Dim kart As New CARI_Y
            kart.ShowDialog()
            If kart.KOD <> "" Then
                TextBox6.Tag = kart.ID
                TextBox6.Text = kart.KOD
            End If
            kart.Dispose()
            TextBox6.Focus()

        End If
        If ara.Text = eyazdll4.Sozlukde_Bul("Stok Kodu", eyazdll4.L_LISAN) Then
            Dim STOK As New STOK_Y
            STOK.STU = ""
            STOK.ShowDialog()
            If STOK.KOD <> "" Then
                TextBox6.Text = STOK.KOD
            End If
            STOK.Dispose()
            TextBox6.Focus()
        End If

    End Sub

#Region "SAĞ Tuşlu Menuler1"


    ''' <summary>
    ''' Stores the fixed status string in a_durum for the selected XGrid1 row. If reading a_id
    ''' throws, for example when no row is selected, the handler returns without changing anything.
    ''' </summary>
    Private Sub SU_MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SU_MenuItem7.Click
        Dim cumle As String = ""
        Dim KASID As String = ""

        Try
            KASID = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            Exit Sub
        End Try

        cumle = ""
        cumle = "UPDATE " & eyazdll4.KUL.tfrm & "stoksoru"
        cumle &= " SET a_durum = N'Bilgi Verilecek'"
        cumle &= " WHERE a_id = N'" & Replace(KASID, "'", "''") & "'"
        ' The cell is changed only after SQL_KOS reports success. The database keeps the
        ' untranslated string, while the grid shows the Sozlukde_Bul translation for L_LISAN.
        If eyazdll4.SQL_KOS(cumle, False) = True Then
            XGrid1.GridView1.SetRowCellValue(XGrid1.X_Secili_Satir, "a_durum", eyazdll4.Sozlukde_Bul("Bilgi Verilecek", eyazdll4.L_LISAN))
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as SU_MenuItem7, with a different fixed a_durum value.
    ''' </summary>
    Private Sub SU_MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SU_MenuItem8.Click

        Dim cumle As String = ""
        Dim KASID As String = ""

        Try
            KASID = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            Exit Sub
        End Try

        cumle = ""
        cumle = "UPDATE " & eyazdll4.KUL.tfrm & "stoksoru"
        cumle &= " SET a_durum = N'Bilgi İstemiyor'"
        cumle &= " WHERE a_id = N'" & Replace(KASID, "'", "''") & "'"
        If eyazdll4.SQL_KOS(cumle, False) = True Then
            XGrid1.GridView1.SetRowCellValue(XGrid1.X_Secili_Satir, "a_durum", eyazdll4.Sozlukde_Bul("Bilgi İstemiyor", eyazdll4.L_LISAN))
        End If
    End Sub

    ''' <summary>
    ''' Same pattern again, setting the third fixed a_durum value.
    ''' </summary>
    Private Sub SU_MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SU_MenuItem9.Click
        Dim cumle As String = ""
        Dim KASID As String = ""

        Try
            KASID = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            Exit Sub
        End Try

        cumle = ""
        cumle = "UPDATE " & eyazdll4.KUL.tfrm & "stoksoru"
        cumle &= " SET a_durum = N'Bilgi Verildi'"
        cumle &= " WHERE a_id = N'" & Replace(KASID, "'", "''") & "'"
        If eyazdll4.SQL_KOS(cumle, False) = True Then
            XGrid1.GridView1.SetRowCellValue(XGrid1.X_Secili_Satir, "a_durum", eyazdll4.Sozlukde_Bul("Bilgi Verildi", eyazdll4.L_LISAN))
        End If
    End Sub

#End Region

#Region "XGRid1"
    ''' <summary>
    ''' Builds the 18 fixed XGrid1 columns at indices 0 to 17, then one column per warehouse, and
    ''' only after that applies the design with X_Tasarim_Yukle.
    ''' </summary>
    Private Sub Xgrid1_yukle()
        Dim cumle As String = ""
        Dim TBL As New DataTable
        Dim A As Int64 = 0
        Dim B As Int64 = 0
        Dim DEPO As New DataTable
        ' The name is aliased to a_ambar_adi, the same field name column 16 uses, and DEPO is
        ' passed as that CBRO column's source table.
        cumle = "SELECT a_id, a_adi as a_ambar_adi"
        cumle = cumle & " FROM " & eyazdll4.KUL.tfrm & "ambar"
        DEPO = eyazdll4.SQL_TABLO(cumle, "T", False, False, False)


        ' One bold font is shared by all the columns added below.
        Dim FR As New Font("Arial", 8, FontStyle.Bold)
        ' The handlers above read a_id, a_kisi, a_telefon and a_durum by these field names through
        ' X_NULA and SetRowCellValue, so renaming a field here must be matched there.
        XGrid1.X_Kolon_Ekle("T", 0, "İşlem Id", "a_id", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid1.X_Kolon_Ekle("TAR", 1, "Tarih", "a_tarih", 100, 10, "", "dd.MM.yyyy", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid1.X_Kolon_Ekle("BT", 2, "Stok Kodu", "a_kod", 70, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid1.X_Kolon_Ekle("T", 3, "Stok Adı", "a_adi", 150, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid1.X_Kolon_Ekle("T", 4, "Soran Kişi", "a_kisi", 150, 30, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid1.X_Kolon_Ekle("T", 5, "Telefon", "a_telefon", 100, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid1.X_Kolon_Ekle("T", 6, "Notlar", "a_not", 100, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid1.X_Kolon_Ekle("T", 7, "Yayın Evi", "a_yayinevi", 100, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid1.X_Kolon_Ekle("T", 8, "Durum", "a_durum", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid1.X_Kolon_Ekle("T", 9, "Depo_Id", "a_depo_id", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid1.X_Kolon_Ekle("T", 10, "Depo Adı", "Depo_Adi", 100, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid1.X_Kolon_Ekle("T", 11, "Yazar", "a_yazar", 100, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid1.X_Kolon_Ekle("T", 12, "Sip.Id", "a_sip_id", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid1.X_Kolon_Ekle("HM", 13, "Adet", "a_adet", 100, 20, "0", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid1.X_Kolon_Ekle("T", 14, "İstek Depo Id", "a_idep_id", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid1.X_Kolon_Ekle("HM", 15, "İstek Adet", "a_iadet", 100, 20, "0", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid1.X_Kolon_Ekle("CBRO", DEPO, 16, "İstek Depo Adı", "a_ambar_adi", 100, 100, " ", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid1.X_Kolon_Ekle("T", 17, "İstek Id", "a_istek_id", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)


        ' One extra column per warehouse, ordered by a_id, starting at index 18 after the 18 fixed
        ' columns. It is named "norbevo_" plus the warehouse id and headed "NORBEVO-" plus its name.
        ' Warehouses with ids 1 and 3 give norbevo_1 at 18 and norbevo_3 at 19.
        cumle = ""
        cumle = "SELECT a_id, a_adi "
        cumle = cumle & " FROM " & eyazdll4.KUL.tfrm & "ambar"
        cumle &= " ORDER BY a_id"
        TBL = eyazdll4.SQL_TABLO(cumle, "T", False, False, False)
        B = 17
        For A = 0 To TBL.Rows.Count - 1
            B += 1
            XGrid1.X_Kolon_Ekle("T", B, "NORBEVO-" & eyazdll4.NULA(TBL, A, "a_adi"), "norbevo_" & eyazdll4.NULN(TBL, A, "a_id"), 150, 200, "", "", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.Automatic, FR)

        Next

        ' Runs after every column, including the warehouse columns, has been added.
        XGrid1.X_Tasarim_Yukle()

    End Sub

#End Region

    ''' <summary>
    ''' Public and separate from the XGrid1 setup. Columns 0 to 14 use Automatic sort mode, while
    ''' XGrid1's fixed columns are NotSortable. Here a_id is headed "Stok Id" and xid is column 0.
    ''' Button8 reads a_kisi and a_telefon from this grid.
    ''' </summary>
    Public Sub Xgrid3_yukle()

        Dim FR As New Font("Arial", 8, FontStyle.Bold)
        XGrid3.X_Kolon_Ekle("T", 0, "Id", "xid", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FR)
        XGrid3.X_Kolon_Ekle("T", 1, "Tarih", "a_tarih", 100, 10, "", "dd.MM.yyyy", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FR)

        XGrid3.X_Kolon_Ekle("T", 2, "Stok Id", "a_id", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FR)
        XGrid3.X_Kolon_Ekle("T", 3, "Stok Kodu", "a_kod", 70, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FR)
        XGrid3.X_Kolon_Ekle("T", 4, "Stok Adı", "a_adi", 150, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FR)

        XGrid3.X_Kolon_Ekle("T", 5, "İstek Adet", "a_adet", 70, 20, "", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FR)
        XGrid3.X_Kolon_Ekle("T", 6, "Cari Id", "a_cid", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FR)

        XGrid3.X_Kolon_Ekle("T", 7, "Cari Kodu", "C_kod", 70, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FR)
        XGrid3.X_Kolon_Ekle("T", 8, "Cari Adı", "C_adi", 150, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FR)

        XGrid3.X_Kolon_Ekle("T", 9, "Satış Adet", "Satis", 70, 20, "", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FR)

        XGrid3.X_Kolon_Ekle("T", 10, "Durum", "a_durum", 100, 50, "", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FR)
        XGrid3.X_Kolon_Ekle("T", 11, "Kişi", "a_kisi", 100, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FR)
        XGrid3.X_Kolon_Ekle("T", 12, "Telefon", "a_telefon", 100, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FR)
        XGrid3.X_Kolon_Ekle("T", 13, "Yayın Evi", "a_yayinevi", 100, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FR)
        XGrid3.X_Kolon_Ekle("T", 14, "Yazar", "a_yazar", 100, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FR)

        XGrid3.X_Tasarim_Yukle()

    End Sub


    Private Sub XGrid1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XGrid1.Paint

    End Sub

    ''' <summary>
    ''' Acts only when the focused column is named a_kod. F_STOK opens modally, and a Tag of "SEC"
    ''' copies its KOD and ADI into the current row. SW is raised around both writes so that
    ''' Satir_Guncelle runs once, for the finished row.
    ''' </summary>
    Private Sub XGrid1_XGrid_But_Click(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles XGrid1.XGrid_But_Click
        Dim ALN As String = ""
        Dim SK As Integer = 0
        Dim S As Integer = 0
        ALN = XGrid1.GridView1.FocusedColumn.Name
        SK = XGrid1.Sec_Sat()
        S = XGrid1.GridView1.FocusedColumn.ColumnHandle
        If ALN = "a_kod" Then
            F_STOK.ShowDialog()
            If F_STOK.Tag = "SEC" Then
                SW = True
                XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "a_kod", F_STOK.KOD)
                XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "a_adi", F_STOK.ADI)
                SW = False
                Satir_Guncelle()
            End If
        End If
    End Sub
    Private Sub XGrid1_XGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XGrid1.XGrid_MouseDown

    End Sub


    ''' <summary>
    ''' The four columns match the grouped query in Button6: a_adi, a_yayinevi and a_yazar, plus the
    ''' a_adet count formatted with "##,###.#0".
    ''' </summary>
    Private Sub Xgrid2_yukle()

        Dim FR As New Font("Arial", 8, FontStyle.Bold)
        XGrid2.X_Kolon_Ekle("T", 0, "Stok Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid2.X_Kolon_Ekle("T", 1, "Yayın Evi", "a_yayinevi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid2.X_Kolon_Ekle("T", 2, "Yazar", "a_yazar", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid2.X_Kolon_Ekle("HM", 3, "Adet", "a_adet", 100, 50, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FR)
        XGrid2.X_Tasarim_Yukle()

    End Sub


    Private Sub XGrid1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XGrid1.Load

    End Sub

    ''' <summary>
    ''' Every edited cell runs Satir_Guncelle unless SW is True, the state XGrid1_XGrid_But_Click
    ''' sets while it writes two cells in a row.
    ''' </summary>
    Private Sub XGrid1_XGrid_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        If SW = True Then Exit Sub


        Satir_Guncelle()
    End Sub


End Class
