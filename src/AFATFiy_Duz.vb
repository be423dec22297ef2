' Lets the user edit the purchase, sale and six other prices of one stock record, alongside a
' percentage for each price measured against a base price picked by radio button. On load it reads
' the stock row and its stoklot rows using the id in Label11.Tag. It fills seven price boxes
' (TNsayi1-7), and Hesapla fills the matching percentage boxes (TNsayi8-14). Leaving a price box
' recomputes its percentage, and leaving a percentage box recomputes its price. Saving writes the
' prices back to stok, then writes each grid row's a_fiyat to stoklot, and closes the form.
Imports System.Data.SqlClient
Imports eyaz.eyazdll4
Imports eyaz
Imports DevExpress
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Public Class AFATFiy_Duz
    ''' <summary>
    ''' Closes the form without writing anything.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the UPDATE as one SQL string, with numbers joined in directly and text values wrapped
    ''' in N'...' with single quotes doubled. Only the seven price boxes TNsayi1-7 are stored; the
    ''' percentages in TNsayi8-14 are not saved.
    ''' </summary>
    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim SORGUCUMLECIK As String = ""
        Dim KAYITADD As Int64 = 0



        SORGUCUMLECIK = "UPDATE " & KUL.tfrm & "stok"
        SORGUCUMLECIK = SORGUCUMLECIK & " SET "
        ' a_afiyat takes Label13's text after V_SIL and Val, while a_sfiyat and a_ofiyat1-6 take
        ' each box's D_Deger in order TNsayi1 to TNsayi7.
        SORGUCUMLECIK = SORGUCUMLECIK & " a_afiyat  = " & Val(V_SIL(Label13.Text)) & ", "
        SORGUCUMLECIK = SORGUCUMLECIK & " a_sfiyat  = " & TNsayi1.D_Deger & ", "
        SORGUCUMLECIK = SORGUCUMLECIK & " a_ofiyat1 = " & TNsayi2.D_Deger & ", "
        SORGUCUMLECIK = SORGUCUMLECIK & " a_ofiyat2 = " & TNsayi3.D_Deger & ", "
        SORGUCUMLECIK = SORGUCUMLECIK & " a_ofiyat3 = " & TNsayi4.D_Deger & ", "
        SORGUCUMLECIK = SORGUCUMLECIK & " a_ofiyat4 = " & TNsayi5.D_Deger & ", "
        SORGUCUMLECIK = SORGUCUMLECIK & " a_ofiyat5 = " & TNsayi6.D_Deger & ", "
        SORGUCUMLECIK = SORGUCUMLECIK & " a_ofiyat6 = " & TNsayi7.D_Deger & " ,"
        SORGUCUMLECIK = SORGUCUMLECIK & " a_muser = N'" & Replace(KUL.KOD, "'", "''") & "',"
        ' The user code, date and time are stamped on every save; the date string passes through
        ' TTAR.TR2UK first.
        SORGUCUMLECIK = SORGUCUMLECIK & " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "',"
        SORGUCUMLECIK = SORGUCUMLECIK & " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
        ' Label11.Tag still holds the stock id here, because Load replaced only Label11.Text with
        ' a_kod.
        SORGUCUMLECIK = SORGUCUMLECIK & " WHERE (a_id = " & Val(Label11.Tag) & ")"
        SQL_KOS(SORGUCUMLECIK, False)

        ' Runs one UPDATE per grid row, matching stoklot rows by stock id and by the lot name the
        ' grid shows as Barkod_Nosu. An empty grid skips the loop.
        For KAYITADD = 0 To DG3.RowCount - 1
            SORGUCUMLECIK = ""
            SORGUCUMLECIK = "UPDATE " & KUL.tfrm & "stoklot"
            SORGUCUMLECIK = SORGUCUMLECIK & " SET "
            SORGUCUMLECIK = SORGUCUMLECIK & "  a_fiyat   =   " & NULD(DG3, KAYITADD, "a_fiyat") & ""
            SORGUCUMLECIK = SORGUCUMLECIK & " WHERE a_sid=" & Val(Label11.Tag) & " AND a_lotadi=N'" & Replace(NULA(DG3, KAYITADD, "Barkod_Nosu"), "'", "''") & "'"
            SQL_KOS(SORGUCUMLECIK, False)
        Next

        ' Disposing happens only after the stok update and every stoklot update have been sent.
        MyBase.Dispose()
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    ''' <summary>
    ''' Label11.Tag must hold the stock id before this runs, since both queries here and the save
    ''' filter on it.
    ''' </summary>
    Private Sub AFATFiy_Duz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SORGUCUMLECIK As String = ""
        Dim DASİTABLO As New DataTable
        Dim YENIfont3 As System.Drawing.Font = New System.Drawing.Font("Arial", 10, System.Drawing.FontStyle.Regular)


        ' The fourth argument names each grid column after a column in the stoklot query below.
        ' The save loop reads cells by "Barkod_Nosu" and "a_fiyat", so the query alias, these
        ' names and the save must change together. Only the a_fiyat column is added with "HM",
        ' False and a yellow background.
        DG3.X_Kolon_Ekle("T", 0, "Barkod", "Barkod_Nosu", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YENIfont3)
        DG3.X_Kolon_Ekle("T", 1, "Birimi", "a_birim", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YENIfont3)
        DG3.X_Kolon_Ekle("T", 2, "Çarpanı", "a_bcarp", 100, 100, "0", "##,###.#####", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YENIfont3)
        DG3.X_Kolon_Ekle("HM", 3, "Fiyatı", "a_fiyat", 100, 100, "0", "##,###.#####", 4, False, True, Color.Yellow, Color.Black, DataGridViewColumnSortMode.Automatic, YENIfont3)
        DG3.X_Kolon_Ekle("T", 4, "Barkod Tipi", "a_bartip", 100, 100, "", "", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YENIfont3)
        DG3.X_Tasarim_Yukle()


        SORGUCUMLECIK = ""
        ' a_lotadi is aliased to Barkod_Nosu so that it lands in the first grid column.
        SORGUCUMLECIK = "SELECT a_lotadi As Barkod_Nosu, a_birim, a_bcarp, a_fiyat, a_bartip "
        SORGUCUMLECIK = SORGUCUMLECIK & " FROM " & KUL.tfrm & "stoklot"
        SORGUCUMLECIK = SORGUCUMLECIK & " WHERE a_sid = " & Val(Label11.Tag) & ""
        DASİTABLO = SQL_TABLO(SORGUCUMLECIK, "T", False, True, False)

        DG3.DataSource = DASİTABLO
        ' Both combos offer "Yok" and then 0 to 10 and start on "Yok". In Hesapla, ComboBox1 sets
        ' the decimals used for computed prices and ComboBox2 the decimals for computed
        ' percentages.
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("Yok")
        ComboBox1.Items.Add("0")
        ComboBox1.Items.Add("1")
        ComboBox1.Items.Add("2")
        ComboBox1.Items.Add("3")
        ComboBox1.Items.Add("4")
        ComboBox1.Items.Add("5")
        ComboBox1.Items.Add("6")
        ComboBox1.Items.Add("7")
        ComboBox1.Items.Add("8")
        ComboBox1.Items.Add("9")
        ComboBox1.Items.Add("10")
        ComboBox1.SelectedIndex = 0
        ComboBox2.Items.Clear()
        ComboBox2.Items.Add("Yok")
        ComboBox2.Items.Add("0")
        ComboBox2.Items.Add("1")
        ComboBox2.Items.Add("2")
        ComboBox2.Items.Add("3")
        ComboBox2.Items.Add("4")
        ComboBox2.Items.Add("5")
        ComboBox2.Items.Add("6")
        ComboBox2.Items.Add("7")
        ComboBox2.Items.Add("8")
        ComboBox2.Items.Add("9")
        ComboBox2.Items.Add("10")
        ComboBox2.SelectedIndex = 0

        ' Each box is given the next and previous box as its second and third arguments, which
        ' forms a ring. TNsayi1 gets TNsayi2 and TNsayi14, and TNsayi14 gets TNsayi1 and TNsayi13.
        TNsayi1.Yukle2("S001", TNsayi2, TNsayi14, Color.Black, Color.White, Color.Black, Color.White, 12, "0", Me)
        TNsayi2.Yukle2("S002", TNsayi3, TNsayi1, Color.Black, Color.White, Color.Black, Color.White, 12, "0", Me)
        TNsayi3.Yukle2("S003", TNsayi4, TNsayi2, Color.Black, Color.White, Color.Black, Color.White, 12, "0", Me)
        TNsayi4.Yukle2("S004", TNsayi5, TNsayi3, Color.Black, Color.White, Color.Black, Color.White, 12, "0", Me)
        TNsayi5.Yukle2("S005", TNsayi6, TNsayi4, Color.Black, Color.White, Color.Black, Color.White, 12, "0", Me)
        TNsayi6.Yukle2("S006", TNsayi7, TNsayi5, Color.Black, Color.White, Color.Black, Color.White, 12, "0", Me)
        TNsayi7.Yukle2("S007", TNsayi8, TNsayi6, Color.Black, Color.White, Color.Black, Color.White, 12, "0", Me)
        TNsayi8.Yukle2("S008", TNsayi9, TNsayi7, Color.Black, Color.White, Color.Black, Color.White, 12, "0", Me)
        TNsayi9.Yukle2("S009", TNsayi10, TNsayi8, Color.Black, Color.White, Color.Black, Color.White, 12, "0", Me)
        TNsayi10.Yukle2("S10", TNsayi11, TNsayi9, Color.Black, Color.White, Color.Black, Color.White, 12, "0", Me)
        TNsayi11.Yukle2("S11", TNsayi12, TNsayi10, Color.Black, Color.White, Color.Black, Color.White, 12, "0", Me)
        TNsayi12.Yukle2("S12", TNsayi13, TNsayi11, Color.Black, Color.White, Color.Black, Color.White, 12, "0", Me)
        TNsayi13.Yukle2("S13", TNsayi14, TNsayi12, Color.Black, Color.White, Color.Black, Color.White, 12, "0", Me)
        TNsayi14.Yukle2("S14", TNsayi1, TNsayi13, Color.Black, Color.White, Color.Black, Color.White, 12, "0", Me)


        SORGUCUMLECIK = ""
        SORGUCUMLECIK = "SELECT a_id, a_kod, a_adi, a_birim, a_tur, a_okod, a_barkod, a_alkdvor, a_sakdvor, "
        SORGUCUMLECIK = SORGUCUMLECIK & " a_afiyat, a_sfiyat, a_afkurid, a_sfkurid, a_ofiyat1, a_ofiyat2, a_ofiyat3, a_ofiyat4, "
        SORGUCUMLECIK = SORGUCUMLECIK & " a_ofiyat5, a_ofiyat6, a_mailkgilkc, a_masongilkc, a_mayuragort, a_mauretim"
        SORGUCUMLECIK = SORGUCUMLECIK & " FROM " & KUL.tfrm & "stok"
        SORGUCUMLECIK = SORGUCUMLECIK & " WHERE(a_id = " & Val(Label11.Tag) & ")"
        ' Only row 0 of the result is read. Label14 shows a_afiyat, and the four Label22-25 values
        ' come from the same row.
        DASİTABLO = SQL_TABLO(SORGUCUMLECIK, "T", False, False, False)
        Label11.Text = NULA(DASİTABLO, 0, "a_kod")
        Label12.Text = NULA(DASİTABLO, 0, "a_adi")
        Label14.Text = NULD(DASİTABLO, 0, "a_afiyat")
        Label22.Text = NULD(DASİTABLO, 0, "a_mailkgilkc")
        Label23.Text = NULD(DASİTABLO, 0, "a_masongilkc")
        Label24.Text = NULD(DASİTABLO, 0, "a_mayuragort")
        Label25.Text = NULD(DASİTABLO, 0, "a_mauretim")
        ' Fills TNsayi1-7 with a_sfiyat and a_ofiyat1-6, the same pairing the save uses in
        ' reverse.
        TNsayi1.TextBox1.Text = NULD(DASİTABLO, 0, "a_sfiyat")
        TNsayi2.TextBox1.Text = NULD(DASİTABLO, 0, "a_ofiyat1")
        TNsayi3.TextBox1.Text = NULD(DASİTABLO, 0, "a_ofiyat2")
        TNsayi4.TextBox1.Text = NULD(DASİTABLO, 0, "a_ofiyat3")
        TNsayi5.TextBox1.Text = NULD(DASİTABLO, 0, "a_ofiyat4")
        TNsayi6.TextBox1.Text = NULD(DASİTABLO, 0, "a_ofiyat5")
        TNsayi7.TextBox1.Text = NULD(DASİTABLO, 0, "a_ofiyat6")


        ' These calls must follow the text assignments above, because Hesapla reads D_Deger from
        ' the price boxes to derive each percentage.
        Hesapla(TNsayi1, TNsayi8, "Fiyat2Kar")
        Hesapla(TNsayi2, TNsayi9, "Fiyat2Kar")
        Hesapla(TNsayi3, TNsayi10, "Fiyat2Kar")
        Hesapla(TNsayi4, TNsayi11, "Fiyat2Kar")
        Hesapla(TNsayi5, TNsayi12, "Fiyat2Kar")
        Hesapla(TNsayi6, TNsayi13, "Fiyat2Kar")
        Hesapla(TNsayi7, TNsayi14, "Fiyat2Kar")

    End Sub
    ''' <summary>
    ''' Fiyat and Kar are typed Object, so D_Deger and TextBox1 are looked up at run time and any
    ''' object passed must expose both. Either direction writes only to a TextBox1.Text and leaves
    ''' the database alone. The base price comes from the label picked by the radio buttons:
    ''' Label13, Label14 or Label15 after V_SIL and Val.
    ''' </summary>
    Sub Hesapla(ByVal Fiyat As Object, ByVal Kar As Object, ByVal Tur As String)
        Dim DevirliFiyat As Double = 0
        Dim EskiFiyat As Double = 0
        Dim ayrac As Double = 0
        Dim KurbahsiGenislik As Int64 = 0

        ' If more than one button reads as checked, the later If wins (RadioButton3 over 2 over
        ' 1). If none is checked, the base stays 0.
        If RadioButton1.Checked = True Then DevirliFiyat = Val(V_SIL(Label13.Text))
        If RadioButton2.Checked = True Then DevirliFiyat = Val(V_SIL(Label14.Text))
        If RadioButton3.Checked = True Then DevirliFiyat = Val(V_SIL(Label15.Text))

        EskiFiyat = Fiyat.D_Deger
        ayrac = Kar.D_Deger
        Dim BirFarkFiyat As Double = 0

        ' Percentage is (price - base) / (base / 100). With base 80 and price 100, the difference
        ' is 20 and base/100 is 0.8, so the result is 20 / 0.8 = 25.
        If Tur = "Fiyat2Kar" Then
            ' "Yok" is checked before Val because Val("Yok") would also give 0. The -1 marks "no
            ' rounding", which is kept apart from "0 decimals".
            If ComboBox2.Text = "Yok" Then
                KurbahsiGenislik = -1
            Else
                KurbahsiGenislik = Val(ComboBox2.Text)
            End If
            BirFarkFiyat = EskiFiyat - DevirliFiyat
            If BirFarkFiyat <> 0 Then
                ayrac = DevirliFiyat / 100
                ayrac = (BirFarkFiyat / ayrac)
                ' With 2 decimals the pattern is "##,###.##", so 1234.567 shows as "1,234.57" in
                ' the current culture's separators, and trailing zeros are dropped.
                If KurbahsiGenislik > 0 Then
                    Kar.TextBox1.Text = Format(ayrac, "##,###." & New String("#", KurbahsiGenislik))
                ElseIf KurbahsiGenislik = 0 Then
                    ' Int floors rather than truncating, so 12.9 gives 12 and -2.5 gives -3.
                    Kar.TextBox1.Text = Int(ayrac)
                Else
                    Kar.TextBox1.Text = ayrac
                End If
            Else
                ' A price equal to the base writes "0" directly and skips the division.
                Kar.TextBox1.Text = "0"
            End If
        End If
        ' Price is base + (base / 100) * percentage, where the percentage is Kar's D_Deger read
        ' above. With base 80 and 25 it gives 80 + 0.8 * 25 = 100. The decimals come from
        ' ComboBox1, with the same "Yok"/0/N handling as above.
        If Tur = "Kar2Fiyat" Then
            If ComboBox1.Text = "Yok" Then
                KurbahsiGenislik = -1
            Else
                KurbahsiGenislik = Val(ComboBox1.Text)
            End If
            EskiFiyat = DevirliFiyat + ((DevirliFiyat / 100) * ayrac)

            If KurbahsiGenislik > 0 Then
                Fiyat.TextBox1.Text = Format(EskiFiyat, "##,###." & New String("#", KurbahsiGenislik))
            ElseIf KurbahsiGenislik = 0 Then
                Fiyat.TextBox1.Text = Int(EskiFiyat)
            Else
                Fiyat.TextBox1.Text = EskiFiyat
            End If
        End If
    End Sub

    ''' <summary>
    ''' Price boxes TNsayi1-7 recompute their paired percentage box (box + 7) when they lose focus.
    ''' </summary>
    Private Sub TNsayi1_xEYAZ_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNsayi1.xEYAZ_LostFocus
        Hesapla(TNsayi1, TNsayi8, "Fiyat2Kar")
    End Sub

    Private Sub TNsayi2_xEYAZ_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNsayi2.xEYAZ_LostFocus
        Hesapla(TNsayi2, TNsayi9, "Fiyat2Kar")
    End Sub

    Private Sub TNsayi3_xEYAZ_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNsayi3.xEYAZ_LostFocus
        Hesapla(TNsayi3, TNsayi10, "Fiyat2Kar")
    End Sub

    Private Sub TNsayi4_xEYAZ_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNsayi4.xEYAZ_LostFocus
        Hesapla(TNsayi4, TNsayi11, "Fiyat2Kar")
    End Sub

    Private Sub TNsayi5_xEYAZ_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNsayi5.xEYAZ_LostFocus
        Hesapla(TNsayi5, TNsayi12, "Fiyat2Kar")
    End Sub

    Private Sub TNsayi6_xEYAZ_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNsayi6.xEYAZ_LostFocus
        Hesapla(TNsayi6, TNsayi13, "Fiyat2Kar")
    End Sub

    Private Sub TNsayi7_xEYAZ_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNsayi7.xEYAZ_LostFocus
        Hesapla(TNsayi7, TNsayi14, "Fiyat2Kar")
    End Sub

    ''' <summary>
    ''' Percentage boxes TNsayi8-14 recompute the price box seven below them. Together with the
    ''' handlers above, each pair updates in whichever direction was last edited.
    ''' </summary>
    Private Sub TNsayi8_xEYAZ_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNsayi8.xEYAZ_LostFocus
        Hesapla(TNsayi1, TNsayi8, "Kar2Fiyat")
    End Sub

    Private Sub TNsayi9_xEYAZ_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNsayi9.xEYAZ_LostFocus
        Hesapla(TNsayi2, TNsayi9, "Kar2Fiyat")
    End Sub

    Private Sub TNsayi10_xEYAZ_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNsayi10.xEYAZ_LostFocus
        Hesapla(TNsayi3, TNsayi10, "Kar2Fiyat")
    End Sub

    Private Sub TNsayi11_xEYAZ_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNsayi11.xEYAZ_LostFocus
        Hesapla(TNsayi4, TNsayi11, "Kar2Fiyat")
    End Sub

    Private Sub TNsayi12_xEYAZ_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNsayi12.xEYAZ_LostFocus
        Hesapla(TNsayi5, TNsayi12, "Kar2Fiyat")
    End Sub

    Private Sub TNsayi13_xEYAZ_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNsayi13.xEYAZ_LostFocus
        Hesapla(TNsayi6, TNsayi13, "Kar2Fiyat")
    End Sub

    Private Sub TNsayi14_xEYAZ_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNsayi14.xEYAZ_LostFocus
        Hesapla(TNsayi7, TNsayi14, "Kar2Fiyat")
    End Sub

    ''' <summary>
    ''' Changing the base price label changes every percentage, so all seven pairs are recomputed
    ''' from their current prices. The prices themselves are left as they are.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Hesapla(TNsayi1, TNsayi8, "Fiyat2Kar")
        Hesapla(TNsayi2, TNsayi9, "Fiyat2Kar")
        Hesapla(TNsayi3, TNsayi10, "Fiyat2Kar")
        Hesapla(TNsayi4, TNsayi11, "Fiyat2Kar")
        Hesapla(TNsayi5, TNsayi12, "Fiyat2Kar")
        Hesapla(TNsayi6, TNsayi13, "Fiyat2Kar")
        Hesapla(TNsayi7, TNsayi14, "Fiyat2Kar")
    End Sub

    ''' <summary>
    ''' Same recalculation as RadioButton1, so a switch from either button refreshes all seven
    ''' percentages.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Hesapla(TNsayi1, TNsayi8, "Fiyat2Kar")
        Hesapla(TNsayi2, TNsayi9, "Fiyat2Kar")
        Hesapla(TNsayi3, TNsayi10, "Fiyat2Kar")
        Hesapla(TNsayi4, TNsayi11, "Fiyat2Kar")
        Hesapla(TNsayi5, TNsayi12, "Fiyat2Kar")
        Hesapla(TNsayi6, TNsayi13, "Fiyat2Kar")
        Hesapla(TNsayi7, TNsayi14, "Fiyat2Kar")
    End Sub

    ''' <summary>
    ''' Same recalculation again; Hesapla reads the Checked states itself, so the handler does not
    ''' need to know which button changed.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Hesapla(TNsayi1, TNsayi8, "Fiyat2Kar")
        Hesapla(TNsayi2, TNsayi9, "Fiyat2Kar")
        Hesapla(TNsayi3, TNsayi10, "Fiyat2Kar")
        Hesapla(TNsayi4, TNsayi11, "Fiyat2Kar")
        Hesapla(TNsayi5, TNsayi12, "Fiyat2Kar")
        Hesapla(TNsayi6, TNsayi13, "Fiyat2Kar")
        Hesapla(TNsayi7, TNsayi14, "Fiyat2Kar")
    End Sub

    Private Sub TNsayi1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TNsayi1.Load

    End Sub
End Class
