' Bulk-edit actions for the stock rows in XGrid1. Most handlers walk every grid row and act only
' where the a_sec cell is true. For each such row they build an UPDATE text and pass it to
' SQL_KOS, counting the runs it reports as successful. They write discount rates, brand and model,
' or generated barcodes into the stok table named with the KUL.tfrm prefix, and the discount and
' barcode handlers then call Button1_Click again. Barcode generation repeats until barkodKontrol
' finds the new code nowhere. The double-click, F5 and movement-report handlers act on the current
' row only.
Imports eyaz.eyazdll4

Partial Public Class FIYAT_DUZELT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the current user's rows in tbl_gsmik from the grid selection and then opens
    ''' Stok_MinMax. The DELETE runs first so that ids from an earlier selection do not stay behind.
    ''' Selection here comes from X_IsRowSelected, not from the a_sec cell the other handlers read.
    ''' </summary>
    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        Dim SQL As String = ""

        SQL = ""
        SQL = "DELETE FROM tbl_gsmik"
        SQL &= " WHERE a_user=" & KUL.KOD
        SQL_KOS(SQL, False)
        Dim i As Integer
        Dim f As Stok_MinMax
        For i = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_IsRowSelected(i) Then
                SQL = ""
                SQL = "INSERT INTO tbl_gsmik"
                SQL &= " (a_user, a_id)"
                SQL &= " VALUES ("
                SQL &= " " & KUL.KOD & ","
                SQL &= " " & NULN(XGrid1, i, "a_id") & ")"
                SQL_KOS(SQL, False)
            End If
        Next
        ' The dialog opens even when no row is selected; in that case tbl_gsmik holds no rows for
        ' this user.
        f = New Stok_MinMax()
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes the rate in TNsayi3 into the discount column picked in ComboBox18 for every checked
    ''' row. For the two internet discounts it also recomputes the matching sale price from the base
    ''' price held in the grid row.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim SQL As String = ""
        Dim X1 As Long = 0
        Dim KOT As Long = 0
        Dim TNS1 As String = ""
        Dim DVR As Double = 0
        Dim ORANDEGER As Double = 0
        Dim SonFiyat As Double = 0
        Dim ORN As Double = 0


        ' Answering no returns focus to ComboBox7 and nothing is written.
        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then
            ComboBox7.Focus()
            Exit Sub
        End If
        ' Maps each caption to its stok column. The two internet captions contain runs of spaces
        ' and only match when the combo item text is exactly the same.
        Select Case ComboBox18.Text
            Case "Satış İskontosu"
                TNS1 = "a_sisk"
            Case "Alış İskontosu"
                TNS1 = "a_aisk"
            Case "Özel Fiyat (1) İskontosu"
                TNS1 = "a_ofiyisk1"
            Case "Özel Fiyat (2) İskontosu"
                TNS1 = "a_ofiyisk2"
            Case "Özel Fiyat (3) İskontosu"
                TNS1 = "a_ofiyisk3"
            Case "Özel Fiyat (4) İskontosu"
                TNS1 = "a_ofiyisk4"
            Case "Özel Fiyat (5) İskontosu"
                TNS1 = "a_ofiyisk5"
            Case "Özel Fiyat (6) İskontosu"
                TNS1 = "a_ofiyisk6"

            Case "İnt.Sat.Fiy. (Toptan)    İskontosu"
                TNS1 = "a_intpfisk"
            Case "İnt.Sat.Fiy. (Perakende) İskontosu"
                TNS1 = "a_intvfisk"
        End Select
        ' FARE is called with 1 before the loop and with 0 after it, bracketing the whole update.
        FARE(Me, 1)
        For X1 = 0 To XGrid1.Rows.Count - 1
            If CBool(XGrid1.X_NULA(X1, "a_sec")) Then

                ' Wholesale internet discount: the new price is base minus base*rate/100. For
                ' example, an a_intpfiyat of 200 and a rate of 15 give ORN 30 and store 170 in
                ' a_int_sfiyat. The grid value first read into SonFiyat is overwritten at once.
                ' Rows whose base is 0 are skipped, so their rate is not stored and they are not
                ' counted.
                If TNS1 = "a_intpfisk" Then
                    DVR = XGrid1.X_NULD(X1, "a_intpfiyat")
                    ORANDEGER = TNsayi3.D_Deger()
                    SonFiyat = XGrid1.X_NULD(X1, "a_int_sfiyat")
                    ORN = DVR / 100 * ORANDEGER
                    SonFiyat = DVR - ORN
                    If DVR = 0 Then
                    Else
                        SQL = ""
                        SQL = "Update " & KUL.tfrm & "stok "
                        SQL &= " SET "
                        SQL &= " a_int_sfiyat = " & SonFiyat & " "
                        SQL &= " , " & TNS1 & " = " & TNsayi3.D_Deger & " "
                        SQL &= " WHERE(a_id = " & NULN(XGrid1, X1, "a_id") & ")"
                        ' KOT counts only the statements for which SQL_KOS returns True, and it
                        ' feeds the completion message.
                        If SQL_KOS(SQL, False) Then KOT = KOT + 1
                    End If
                End If

                ' Retail internet discount works the same way, but it reads the base from
                ' a_intvfiyat and writes to a_int_pfiyat. For example, a base of 50 and a rate of
                ' 10 store 45.
                If TNS1 = "a_intvfisk" Then
                    DVR = XGrid1.X_NULD(X1, "a_intvfiyat")
                    ORANDEGER = TNsayi3.D_Deger()
                    SonFiyat = XGrid1.X_NULD(X1, "a_int_pfiyat")
                    ORN = DVR / 100 * ORANDEGER
                    SonFiyat = DVR - ORN
                    If DVR = 0 Then
                    Else
                        SQL = ""
                        SQL = "Update " & KUL.tfrm & "stok "
                        SQL &= " SET "
                        SQL &= "  a_int_pfiyat = " & SonFiyat & " "
                        SQL &= " , " & TNS1 & " = " & TNsayi3.D_Deger & " "
                        SQL &= " WHERE(a_id = " & NULN(XGrid1, X1, "a_id") & ")"
                        If SQL_KOS(SQL, False) Then KOT = KOT + 1
                    End If
                End If

                ' Every other discount column gets only the rate, with no price recomputed.
                If TNS1 <> "a_intvfisk" And TNS1 <> "a_intpfisk" Then
                    SQL = ""
                    SQL = "Update " & KUL.tfrm & "stok "
                    SQL &= " SET "
                    SQL &= " " & TNS1 & " = " & TNsayi3.D_Deger & " "
                    SQL &= " WHERE(a_id = " & NULN(XGrid1, X1, "a_id") & ")"
                    If SQL_KOS(SQL, False) Then KOT = KOT + 1
                End If
            End If
        Next
        FARE(Me, 0)
        ' The message is assembled from two fragments passed through Sozlukde_Bul, with the count
        ' KOT between them.
        SORU("Uyarı", Sozlukde_Bul("İskonto Oran güncellemesi tamamlandı ", L_LISAN) & KOT & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        ComboBox7.Focus()

        ' Button1_Click is re-run with the same sender and arguments after the message.
        Button1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Fills the empty a_barkod, a_1brmbar and a_2brmbar fields of checked rows with codes from
    ''' BARKOD_URET. Each field is enabled by its own checkbox and takes its type from its own
    ''' combo. TNS2 gathers one row's SET assignments and is reset at the start of each row. A row
    ''' with no empty, enabled field therefore produces no UPDATE and is not counted in SAYAC.
    ''' </summary>
    Private Sub BTN_Barkod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Barkod.Click
        Dim X1 As Integer = 0
        Dim ID As Long = 0
        Dim StrSQL As String = ""
        Dim TNS1 As String = ""
        Dim TNS2 As String = ""
        Dim YENI1 As String = ""
        Dim YENI2 As String = ""
        Dim YENI3 As String = ""
        Dim SAYAC As Long = 0
        For X1 = 0 To XGrid1.Rows.Count - 1
            TNS2 = ""

            If CBool(XGrid1.X_NULA(X1, "a_sec")) Then


                If CHB_Barkod.Checked = True Then
                    ' Only empty fields are filled; a barcode already present in the row is left
                    ' as it is.
                    If NULA(XGrid1, X1, "a_barkod") = "" Then
' When barkodKontrol finds the generated code already in use, the thread sleeps two seconds and a
' new code is generated. The loop exits only once barkodKontrol returns False.
Yeniobje:
                        YENI1 = BARKOD_URET(CBB_Barkod.Text)
                        If barkodKontrol(YENI1) Then
                            System.Threading.Thread.Sleep(2000)
                            GoTo Yeniobje
                        End If
                        ' TNS2 is still empty at this point because it was just reset for this
                        ' row, so the first branch is the one that runs.
                        If TNS2 = "" Then
                            TNS2 = " a_barkod  = N'" & YENI1.Replace("'", "''") & "' , a_bartip=N'" & CBB_Barkod.Text.Replace("'", "''") & "'"
                        Else
                            TNS2 &= "  a_barkod  = N'" & YENI1.Replace("'", "''") & "' , a_bartip=N'" & CBB_Barkod.Text.Replace("'", "''") & "'"
                        End If
                    End If
                End If
' The BARKOD1 label sits on this sleep, so a collision on the unit-1 barcode waits two seconds
' before regenerating. The sleep also runs once for every checked row, whatever the checkboxes
' say.
BARKOD1:        System.Threading.Thread.Sleep(2000)

                If CHB_Barkod1.Checked = True Then
                    If NULA(XGrid1, X1, "a_1brmbar") = "" Then
                        YENI2 = BARKOD_URET(CBB_Barkod1.Text)
                        If barkodKontrol(YENI2) Then GoTo BARKOD1
                        ' A comma is prepended only when an earlier assignment exists, which keeps
                        ' the SET list well formed for any mix of checkboxes.
                        If TNS2 <> "" Then
                            TNS2 &= " , a_1brmbar  = N'" & YENI2.Replace("'", "''") & "' , a_1brmbartip=N'" & CBB_Barkod1.Text.Replace("'", "''") & "'"
                        Else
                            TNS2 = "  a_1brmbar  = N'" & YENI2.Replace("'", "''") & "' , a_1brmbartip=N'" & CBB_Barkod1.Text.Replace("'", "''") & "'"
                        End If
                    End If
                End If

                System.Threading.Thread.Sleep(2000)
' BARKOD2 sits after the sleep, so a retry for this field regenerates at once without waiting.
BARKOD2:
                If CHB_Barkod2.Checked = True Then
                    If NULA(XGrid1, X1, "a_2brmbar") = "" Then
                        YENI3 = BARKOD_URET(CBB_Barkod2.Text)
                        If barkodKontrol(YENI3) Then GoTo BARKOD2
                        If TNS2 <> "" Then
                            TNS2 &= " , a_2brmbar = N'" & YENI3.Replace("'", "''") & "' , a_2brmbartip=N'" & CBB_Barkod2.Text.Replace("'", "''") & "'"
                        Else
                            TNS2 = " a_2brmbar = N'" & YENI3.Replace("'", "''") & "' , a_2brmbartip=N'" & CBB_Barkod2.Text.Replace("'", "''") & "'"
                        End If
                    End If
                End If
                ' This is the third fixed two-second sleep for each checked row. Each checked row
                ' therefore takes at least six seconds, and eight when it is updated, before any
                ' collision retries.
                System.Threading.Thread.Sleep(2000)
                If TNS2 <> "" Then
                    ID = NULN(XGrid1, X1, "a_id")
                    StrSQL = ""
                    StrSQL = "Update " & KUL.tfrm & "stok "
                    StrSQL &= " SET "
                    StrSQL &= " " & TNS2
                    ' a_muser is written as the number from Val(KUL.KOD), while the brand/model
                    ' update writes KUL.KOD inside a quoted literal.
                    StrSQL &= " ,a_muser   =  " & Val(KUL.KOD) & " ,"
                    ' a_mdate gets today's short date passed through TTAR.TR2UK. a_mtime joins
                    ' that same converted date with the current short time.
                    StrSQL &= " a_mdate   = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
                    StrSQL &= " a_mtime   = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & " " & Now.ToShortTimeString & "'"
                    StrSQL &= " WHERE(a_id = " & ID & ")"
                    SQL_KOS(StrSQL, False)
                    SAYAC = SAYAC + 1
                    System.Threading.Thread.Sleep(2000)
                End If
            End If
        Next
        ' The grid is reloaded through Button1_Click before the count is shown.
        Button1_Click(sender, e)
        SORU("Bilgi", "Toplam : " & SAYAC & " Adet Stok Barkod Güncelleme İşlemi Tamamlandı", "T")
    End Sub

    ''' <summary>
    ''' This button and SimpleButton2 both just call T_Sec.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        T_Sec()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        T_Sec()

    End Sub
    ''' <summary>
    ''' Returns True if BARKOD already appears in stok as a stock code, main barcode or either unit
    ''' barcode, or in stoklot as a lot name. stoklot is queried only when stok has no match. Quotes
    ''' are doubled before the value is placed in the literals.
    ''' </summary>
    Private Function barkodKontrol(ByVal BARKOD As String) As Boolean
        Dim SQL As String
        Dim TBL As New DataTable
        SQL = ""
        SQL = "SELECT     a_id, a_kod, a_adi"
        SQL &= " FROM  " & KUL.tfrm & "stok"
        SQL &= " WHERE   (a_kod = '" & BARKOD.Replace("'", "''") & "') OR"
        SQL &= " (a_barkod = '" & BARKOD.Replace("'", "''") & "') OR"
        SQL &= " (a_1brmbar = '" & BARKOD.Replace("'", "''") & "') OR"
        SQL &= " (a_2brmbar = '" & BARKOD.Replace("'", "''") & "')"
        TBL = SQL_TABLO(SQL, "T", False, False, False)
        If Not (TBL.Rows.Count = 0) Then
            Return True
        Else
            SQL = ""
            SQL = "SELECT     a_id, a_kod, a_adi"
            SQL &= " FROM  " & KUL.tfrm & "stoklot"
            SQL &= " WHERE   (a_lotadi = '" & BARKOD.Replace("'", "''") & "')"
            TBL = SQL_TABLO(SQL, "T", False, False, False)
            If Not (TBL.Rows.Count = 0) Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Opens a new STOK form under F_ANA for the current row's stock code and clicks its B_BUL
    ''' button after putting the code in TextBox1. If the code is empty, or if reading it throws, no
    ''' form opens.
    ''' </summary>
    Private Sub XGrid1_XGrid_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XGrid1.XGrid_DoubleClick

        If XGrid1.Rows.Count = 0 Then Exit Sub
        Dim Stok_KODU As String = ""

        Try
            Stok_KODU = NULA(XGrid1, XGrid1.X_Secili_Satir, "a_kod")
        Catch ex As Exception
            Stok_KODU = ""
        End Try
        If Stok_KODU <> "" Then
            Dim F_STOKKART As New STOK
            F_STOKKART.MdiParent = F_ANA
            F_STOKKART.Show()
            F_STOKKART.TextBox1.Text = Stok_KODU
            F_STOKKART.B_BUL.PerformClick()
        End If
    End Sub


    ''' <summary>
    ''' ComboBox2 is disabled only when ComboBox3 reads "Değer"; any other text, empty included,
    ''' enables it.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Select Case ComboBox3.Text
            Case "Değer"
                ComboBox2.Enabled = False
                Exit Sub
        End Select
        ComboBox2.Enabled = True
    End Sub

    ''' <summary>
    ''' Refills ComboBox25 with the model names stored for the brand now in ComboBox19, sorted by
    ''' name. An empty first item lets the user leave the model blank.
    ''' </summary>
    Private Sub ComboBox19_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox19.SelectedIndexChanged
        Dim SQL As String = ""
        Dim TBL1 As New DataTable
        Dim X1 As Long = 0

        ComboBox25.Items.Clear()
        SQL = ""
        SQL = "Select a_adi "
        SQL &= " From " & KUL.tfrm & "model"
        SQL &= " Where a_marka = N'" & ComboBox19.Text.Replace("'", "''") & "'"
        SQL &= " Order By a_adi"
        TBL1 = SQL_TABLO(SQL, "T", False, False, False)

        ComboBox25.Items.Add("")
        For X1 = 0 To TBL1.Rows.Count - 1
            ComboBox25.Items.Add(NULA(TBL1, X1, "a_adi"))
        Next


    End Sub

    ''' <summary>
    ''' Writes the brand from ComboBox19 and the model from ComboBox25 onto every checked row, along
    ''' with the modifying user, date and time. An empty ComboBox25 writes an empty model. This
    ''' handler does not call Button1_Click afterwards.
    ''' </summary>
    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        Dim SQL As String = ""
        Dim X1 As Long = 0
        Dim KOT As Long = 0


        ' Answering no returns focus to ComboBox5 and nothing is written.
        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then
            ComboBox5.Focus()
            Exit Sub
        End If
        FARE(Me, 1)
        For X1 = 0 To XGrid1.Rows.Count - 1
            If CBool(XGrid1.X_NULA(X1, "a_sec")) Then
                SQL = ""
                SQL = "Update " & KUL.tfrm & "stok "
                SQL &= " SET "
                SQL &= " a_marka = N'" & ComboBox19.Text.Replace("'", "''") & "', "
                SQL &= " a_model = N'" & ComboBox25.Text.Replace("'", "''") & "', "
                SQL &= " a_muser = N'" & KUL.KOD & "',"
                SQL &= " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
                SQL &= " a_mtime = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & " " & Now.ToShortTimeString & "'"
                SQL &= " WHERE(a_id = " & NULN(XGrid1, X1, "a_id") & ")"
                If SQL_KOS(SQL, False) Then KOT = KOT + 1
            End If
        Next
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Marka / Model güncellemesi tamamlandı ", L_LISAN) & KOT & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        ComboBox5.Focus()

    End Sub

    ''' <summary>
    ''' Handles F5 on the grid editor and reports other keys. Any key other than the four arrows and
    ''' Enter marks the focused row by turning a single-space "bos" value into "X".
    ''' </summary>
    Private Sub XGrid1_XGrid_Text_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XGrid1.XGrid_Text_KeyDown
        Dim FName As String = ""
        Dim ESKI As Double = 0
        Dim YENI As Double = 0
        Dim SONUC As Double = 0
        FName = XGrid1.GridView1.FocusedColumn.Name

        ' F5 turns a price typed into a discount column into a percentage of that column's base
        ' price. For example, base 80 and typed 60 give 100*60/80 = 75, so 25 is stored. With a
        ' base of 0 no percentage is computed and the typed value stays in the cell.
        If e.KeyCode = Keys.F5 Then
            XGrid1.GridView1.CloseEditor()
            Select Case FName
                Case "a_ofiyisk1"
                    ESKI = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_ofiyat1")
                    SONUC = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_ofiyisk1")
                Case "a_ofiyisk2"
                    ESKI = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_ofiyat2")
                    SONUC = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_ofiyisk2")
                Case "a_ofiyisk3"
                    ESKI = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_ofiyat3")
                    SONUC = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_ofiyisk3")

                Case "a_ofiyisk4"
                    ESKI = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_ofiyat4")
                    SONUC = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_ofiyisk4")
                Case "a_ofiyisk5"
                    ESKI = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_ofiyat5")
                    SONUC = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_ofiyisk5")
                Case "a_ofiyisk6"
                    ESKI = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_ofiyat6")
                    SONUC = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_ofiyisk6")

                Case "a_intpfisk"
                    ESKI = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_intpfiyat")
                    SONUC = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_intpfisk")
                Case "a_intvfisk"
                    ESKI = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_intvfiyat")
                    SONUC = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_intvfisk")
                Case Else
                    Exit Sub
            End Select

            ' The percentage replaces the price typed into the discount cell; the base price cell
            ' is not changed.
            If ESKI <> 0 Then
                YENI = 100 * SONUC / ESKI
                YENI = 100 - YENI
                XGrid1.GridView1.SetRowCellValue(XGrid1.X_Secili_Satir, FName, YENI)
            End If
        End If

        If e.KeyCode = Keys.Down Then Exit Sub
        If e.KeyCode = Keys.Up Then Exit Sub
        If e.KeyCode = Keys.Left Then Exit Sub
        If e.KeyCode = Keys.Right Then Exit Sub
        If e.KeyCode = Keys.Enter Then Exit Sub
        If XGrid1.GridView1.FocusedRowHandle >= 0 Then
            ' SW is a form-level flag set around the cell write so that the handler does not run
            ' again while that write is in progress.
            If SW Then Exit Sub
            SW = True
            If NULA(XGrid1, XGrid1.X_Secili_Satir, "bos") = " " Then XGrid1.GridView1.SetRowCellValue(XGrid1.X_Secili_Satir, "bos", "X")
            SW = False
        End If

    End Sub
    Private Sub XGrid1_XGrid_CellValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanging
    End Sub

    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click

        Label27.Text = ""
    End Sub

    Private Sub SimpleButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton12.Click

        Label28.Text = ""
    End Sub

    ''' <summary>
    ''' Points the shared F_STOKHRK form at the current row's stock id and name, the account id held
    ''' in TextBox18.Tag and the date in TextBox5. It sets FTUR to 10 and makes the form visible,
    ''' then calls HareketBulGetir.
    ''' </summary>
    Private Sub SimpleButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton13.Click
        F_STOKHRK.Stok_ID = NULN(XGrid1, XGrid1.X_Secili_Satir, "a_id")
        F_STOKHRK.Lbl_Stok.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "a_adi") & " Hareket Kayıtları"
        F_STOKHRK.Cari_ID = CLng(Val(TextBox18.Tag))
        F_STOKHRK.FTUR = 10
        F_STOKHRK.Tarih = TextBox5.Text
        F_STOKHRK.Visible = True
        F_STOKHRK.HareketBulGetir()

    End Sub

    ''' <summary>
    ''' The eight account-code buttons differ only in the number they pass to Stok_MuhKod_Guncelle,
    ''' from 1 to 8. Their button numbers do not follow that order: for example, SimpleButton14
    ''' passes 2 and SimpleButton16 passes 8.
    ''' </summary>
    Private Sub SimpleButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton15.Click
        Stok_MuhKod_Guncelle(1)
    End Sub

    Private Sub SimpleButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton14.Click
        Stok_MuhKod_Guncelle(2)
    End Sub

    Private Sub SimpleButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton17.Click
        Stok_MuhKod_Guncelle(3)
    End Sub

    Private Sub SimpleButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton21.Click
        Stok_MuhKod_Guncelle(4)
    End Sub

    Private Sub SimpleButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton20.Click
        Stok_MuhKod_Guncelle(5)
    End Sub

    Private Sub SimpleButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton19.Click
        Stok_MuhKod_Guncelle(6)
    End Sub

    Private Sub SimpleButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton18.Click
        Stok_MuhKod_Guncelle(7)
    End Sub

    Private Sub SimpleButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton16.Click
        Stok_MuhKod_Guncelle(8)
    End Sub
End Class
