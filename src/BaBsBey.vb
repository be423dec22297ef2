' Prepares the monthly BA and BS forms for the current company and turns them into grids, Excel
' files, XML files, stored rows and a report. On load the form fills the taxpayer, preparer and
' sender boxes from tbl_firma and defines the grid columns. The search button runs one grouped
' query per enabled list and binds the results to XGBA and XGBS. The selected tab then decides
' which list is exported, written as XML, saved into BaBsBey or sent to the report viewer. The XML
' writers read the bound tables and the text boxes at call time, so a search has to run before
' saving or writing a list.
Imports System.Data
Imports System.Data.SqlClient
Imports eyaz.eyazdll4
Imports System.Xml
Imports System.Text
Imports System.IO
Public Class BaBsBey
    ''' <summary>
    ''' The F fields are a snapshot of the company's own identity, taken once on load. The check box
    ''' handlers copy them into the preparer and sender boxes.
    ''' </summary>
    Dim FUNV1 As String
    Dim FUNV2 As String
    Dim FVeNo As String
    Dim FTSic As String
    Dim Fposta As String
    Dim FTelKod As String
    Dim FTelefon As String

    ''' <summary>
    ''' The D fields hold what was in the preparer boxes just before DuzMukellef was checked, so
    ''' unchecking it can put those values back.
    ''' </summary>
    Dim DUNV1 As String
    Dim DUNV2 As String
    Dim DVeNo As String
    Dim DTSic As String
    Dim Dposta As String
    Dim DTelKod As String
    Dim DTelefon As String

    ''' <summary>
    ''' The G fields do the same for the sender boxes and BilMukellef.
    ''' </summary>
    Dim GUNV1 As String
    Dim GUNV2 As String
    Dim GVeNo As String
    Dim GTSic As String
    Dim Gposta As String
    Dim GTelKod As String
    Dim GTelefon As String

    ''' <summary>
    ''' Reads the current company's row, fills the year, tax office, month list and the three
    ''' identity groups, then defines the grid columns. Checking DuzMukellef and BilMukellef at the
    ''' end copies the F fields into the preparer and sender boxes whenever those assignments change
    ''' the check state, so the F fields must be set before that point.
    ''' </summary>
    Private Sub BaBsBey_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim T1 As New DataTable

        Dim T3 As New DataTable

        Dim SQL1 As String = ""
        ' Only row 0 of the result is read below, so each NULA call takes its value from the first
        ' matching company row.
        SQL1 = "Select * from tbl_firma Where a_id=" & KUL.FIRMA
        T1 = SQL_TABLO_2005(SQL1)
        Tyil.FORMATI = ""
        ' The year box starts at the current calendar year. Both the queries and the XML period
        ' read the year from this box.
        Tyil.TextBox1.Text = Year(Date.Now).ToString
        ' The tax office name is shown, and its code is kept in Tag. Both XML writers and the
        ' report read the code from Tag for vdKodu.
        VDKod.Metin.Text = NULA(T1, 0, "a_fvd")
        VDKod.Metin.Tag = NULA(T1, 0, "a_fvdkod")
        ' Each month row's a_id becomes the combo's SelectedValue. That value is used as the month
        ' number in the SQL filters, the stored rows and the XML ay element. Tyil is filled above,
        ' before this binding, because the month handler reads the year.
        SQL1 = "Select a_id, a_ad  from tbl_gay"
        T3 = SQL_TABLO_2005(SQL1)
        CmbAY.ValueMember = "a_id"
        CmbAY.DisplayMember = "a_ad"
        CmbAY.DataSource = T3
        ' Only the digits of the stored phone number are kept here, so the splits below can count
        ' characters from the end.
        Dim Telefon As String = TeNoDuzelt(NULA(T1, 0, "a_ftel"))
        Dim Funvan As String = NULA(T1, 0, "a_adi")
        ' The VKN is stored without spaces or hyphens to match the 11-character cap set below.
        FVN.Metin.Text = NULA(T1, 0, "a_fvn")
        FVN.Metin.Text = Replace(FVN.Metin.Text, " ", "")
        FVN.Metin.Text = Replace(FVN.Metin.Text, "-", "")
        ' This is the lower limit used in both queries' HAVING clauses. A party is listed only
        ' when its net total for the month is at least this amount.
        Tsayi1.TextBox1.Text = "5000"

        ' Each identity group gets the same caps: VKN 11, each name part 30, registry number 15,
        ' e-mail 50, area code 3 and phone number 7.
        FVN.Metin.MaxLength = 11
        FUnvan1.Metin.MaxLength = 30
        FUnvan2.Metin.MaxLength = 30
        FTSicil.Metin.MaxLength = 15
        FMail.Metin.MaxLength = 50
        FBKod.Metin.MaxLength = 3
        FTel7.Metin.MaxLength = 7

        DuzVn.Metin.MaxLength = 11
        DuzUnv.Metin.MaxLength = 30
        DuzUnv2.Metin.MaxLength = 30
        DuzTsic.Metin.MaxLength = 15
        DuzEposta.Metin.MaxLength = 50
        DuzTKod.Metin.MaxLength = 3
        DuzTel.Metin.MaxLength = 7

        GonVn.Metin.MaxLength = 11
        GonUnv.Metin.MaxLength = 30
        GonUnv2.Metin.MaxLength = 30
        GonTSic.Metin.MaxLength = 15
        GonEposta.Metin.MaxLength = 50
        GonTKod.Metin.MaxLength = 3
        GonTel.Metin.MaxLength = 7


        ' A long company name is split at 30 characters. For example, a 45-character name puts
        ' characters 1 to 30 in FUnvan1 and the remaining 15 in FUnvan2. A name of 30 characters
        ' or fewer leaves FUnvan2 empty.
        If Funvan.Length > 30 Then
            FUnvan1.Metin.Text = NULA(T1, 0, "a_adi").Substring(0, 30)
            FUnvan2.Metin.Text = NULA(T1, 0, "a_adi").Substring(30, Funvan.Length - 30)
        Else
            FUnvan1.Metin.Text = NULA(T1, 0, "a_adi")
            FUnvan2.Metin.Text = ""
        End If
        FBKod.Metin.Text = Telefon.PadRight(10).PadLeft(3)
        ' With 10 or more digits, the area code is the three digits starting ten from the end and
        ' the number is the last seven. For example, "02125551234" gives "212" and "5551234", so a
        ' leading 0 is dropped. With 7 to 9 digits only the last seven are kept and the area code
        ' is empty. With fewer than 7 digits both boxes are empty.
        If Telefon.Length >= 10 Then
            FBKod.Metin.Text = Telefon.Substring(Telefon.Length - 10, 3)
            FTel7.Metin.Text = Telefon.Substring(Telefon.Length - 7, 7)
        Else
            FBKod.Metin.Text = ""
            If Telefon.Length >= 7 Then
                FTel7.Metin.Text = Telefon.Substring(Telefon.Length - 7, 7)
            Else
                FTel7.Metin.Text = ""
            End If
        End If
        ' The preparer's stored name is split at 30 characters the same way as the company name.
        If NULA(T1, 0, "a_duzadi").Length > 30 Then
            DuzUnv.Metin.Text = NULA(T1, 0, "a_duzadi").Substring(0, 30)
            DuzUnv2.Metin.Text = NULA(T1, 0, "a_duzadi").Substring(30, NULA(T1, 0, "a_duzadi").Length - 30)
        Else
            DuzUnv.Metin.Text = NULA(T1, 0, "a_duzadi")
            DuzUnv2.Metin.Text = ""
        End If

        ' The preparer VKN is cleaned the same way as the company VKN.
        DuzVn.Metin.Text = NULA(T1, 0, "a_duzvno")
        DuzVn.Metin.Text = Replace(DuzVn.Metin.Text, " ", "")
        DuzVn.Metin.Text = Replace(DuzVn.Metin.Text, "-", "")
        DuzEposta.Metin.Text = NULA(T1, 0, "a_duzeposta")
        ' The snapshot is taken after the name and phone splits, so the F fields hold the values
        ' as shown in the boxes, not the raw database columns.
        FUNV1 = FUnvan1.Metin.Text
        FUNV2 = FUnvan2.Metin.Text
        FVeNo = FVN.Metin.Text
        FTSic = FTSicil.Metin.Text
        Fposta = FMail.Metin.Text
        FTelKod = FBKod.Metin.Text
        FTelefon = FTel7.Metin.Text

        ' Grouping by column drag is turned off in both grids.
        XGBA.GridView1.OptionsView.ShowGroupPanel = False
        XGBS.GridView1.OptionsView.ShowGroupPanel = False

        Dim DBaslik As Font = New Font("Arial", 8, FontStyle.Bold)

        ' Both grids get the same eight columns, bound by the field names that the search queries
        ' produce as aliases: siraNo, unvan, ulkead, a_vd, vkno, tckimlikno, belgeSayisi and
        ' malHizmetBedeli. Renaming an alias in the queries needs the same change here. The count
        ' and amount columns use the "##,##0" display format.
        XGBA.X_Kolon_Ekle("T", 0, "Sıra No", "siraNo", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Black,
               DataGridViewColumnSortMode.Automatic, DBaslik)
        XGBA.X_Kolon_Ekle("T", 1, "Firma Adı", "unvan", 285, 285, "", "", 0, True, True, Color.WhiteSmoke, Color.Black,
               DataGridViewColumnSortMode.Automatic, DBaslik)
        XGBA.X_Kolon_Ekle("T", 2, "Ülkesi", "ulkead", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Black,
                DataGridViewColumnSortMode.Automatic, DBaslik)
        XGBA.X_Kolon_Ekle("T", 3, "Vergi Dairesi", "a_vd", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Black,
               DataGridViewColumnSortMode.Automatic, DBaslik)
        XGBA.X_Kolon_Ekle("T", 4, "Vergi Nosu", "vkno", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Black,
               DataGridViewColumnSortMode.Automatic, DBaslik)
        XGBA.X_Kolon_Ekle("T", 5, "T.C. Kimlik No", "tckimlikno", 100, 150, "", "", 0, True, True, Color.WhiteSmoke, Color.Black,
                DataGridViewColumnSortMode.Automatic, DBaslik)
        XGBA.X_Kolon_Ekle("T", 6, "Evrak Adedi", "belgeSayisi", 60, 20, "0", "##,##0", 4, True, True, Color.WhiteSmoke, Color.Black,
                        DataGridViewColumnSortMode.Automatic, DBaslik)
        XGBA.X_Kolon_Ekle("T", 7, "Kdv Hariç Tutar", "malHizmetBedeli", 150, 20, "0", "##,##0", 4, True, True, Color.WhiteSmoke, Color.Black,
             DataGridViewColumnSortMode.Automatic, DBaslik)

        ' The BS grid repeats the BA column layout so both lists look the same and can be exported
        ' the same way.
        XGBS.X_Kolon_Ekle("T", 0, "Sıra No", "siraNo", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Black,
                DataGridViewColumnSortMode.Automatic, DBaslik)
        XGBS.X_Kolon_Ekle("T", 1, "Firma Adı", "unvan", 285, 285, "", "", 0, True, True, Color.WhiteSmoke, Color.Black,
               DataGridViewColumnSortMode.Automatic, DBaslik)
        XGBS.X_Kolon_Ekle("T", 2, "Ülkesi", "ulkead", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Black,
                DataGridViewColumnSortMode.Automatic, DBaslik)
        XGBS.X_Kolon_Ekle("T", 3, "Vergi Dairesi", "a_vd", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Black,
               DataGridViewColumnSortMode.Automatic, DBaslik)
        XGBS.X_Kolon_Ekle("T", 4, "Vergi Nosu", "vkno", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Black,
               DataGridViewColumnSortMode.Automatic, DBaslik)

        XGBS.X_Kolon_Ekle("T", 5, "T.C. Kimlik No", "tckimlikno", 100, 150, "", "", 0, True, True, Color.WhiteSmoke, Color.Black,
                DataGridViewColumnSortMode.Automatic, DBaslik)
        XGBS.X_Kolon_Ekle("T", 6, "Evrak Adedi", "belgeSayisi", 60, 20, "0", "##,##0", 4, True, True, Color.WhiteSmoke, Color.Black,
                        DataGridViewColumnSortMode.Automatic, DBaslik)
        XGBS.X_Kolon_Ekle("T", 7, "Kdv Hariç Tutar", "malHizmetBedeli", 150, 20, "0", "##,##0", 4, True, True, Color.WhiteSmoke, Color.Black,
             DataGridViewColumnSortMode.Automatic, DBaslik)

        ' These assignments make the preparer and sender boxes default to the company's own
        ' details through the CheckedChanged handlers.
        DuzMukellef.Checked = True
        BilMukellef.Checked = True
    End Sub
    ''' <summary>
    ''' Walks the string one character at a time. An empty string returns an empty result. If an
    ''' exception is raised inside the loop, it is shown in a message box and the digits gathered up
    ''' to that point are returned.
    ''' </summary>
    Private Function TeNoDuzelt(Tel As String) As String
        Dim aa As String
        Dim TeNoStart As Integer
        Dim TonerNo As String
        aa = Tel
        TeNoStart = aa.Length
        TonerNo = ""
        Dim i As Integer
        i = 0
        Try
            Do While i < TeNoStart
                ' Only the digits 0 to 9 are kept and every other sign is dropped. For example,
                ' "(0212) 555-1234" gives "02125551234".
                If Asc(aa.Substring(i, 1)) >= Asc("0") And Asc(aa.Substring(i, 1)) <= Asc("9") Then
                    TonerNo = TonerNo + aa.Substring(i, 1)
                End If
                i = i + 1
            Loop
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
        Return TonerNo
    End Function

    ''' <summary>
    ''' Escape turns the characters &lt;, &gt;, &amp;, " and ' into XML entities, so a name such as
    ''' "A &amp; B" becomes "A &amp;amp; B". Convert.ToString gives an empty string for Nothing and
    ''' DBNull, so an empty database value writes an empty element.
    ''' </summary>
    Private Function XmlMetin(Deger As Object) As String
        Return System.Security.SecurityElement.Escape(Convert.ToString(Deger))
    End Function

    ''' <summary>
    ''' Builds the start and end of the selected month as dotted day.month.year strings. For month 2
    ''' the start is "01.02." followed by the year, and the end day comes from DaysInMonth, which
    ''' gives 28 or 29 depending on the year. Convert.ToDateTime parses the dotted text with the
    ''' current culture, so that culture has to read the day first.
    ''' </summary>
    Private Sub CmbAY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAY.SelectedIndexChanged
        Dim AY As Integer
        Dim TARIH As String
        Dim D1 As Date
        AY = CmbAY.SelectedValue
        TARIH = "01." + AY.ToString.PadLeft(2, "0") + "." + Tyil.D_Deger.ToString
        D1 = Convert.ToDateTime(TARIH)
        TbTarih1.Deger_Ata("01." + AY.ToString.PadLeft(2, "0") + "." + Tyil.D_Deger.ToString)
        TbTarih2.Deger_Ata(Date.DaysInMonth(D1.Year, D1.Month).ToString + "." + AY.ToString.PadLeft(2, "0") + "." + Tyil.D_Deger.ToString)
    End Sub

    ''' <summary>
    ''' Shows only the tabs of the lists that are not declared empty. With both boxes checked no tab
    ''' remains and SelectedIndex becomes -1. Kaydet then takes the BS branch, because it treats
    ''' every state other than the BA tab as BS.
    ''' </summary>
    Private Sub TbPageKontrol()
        If CheckBox3.Checked And CheckBox4.Checked Then
            TabControl1.TabPages.Clear()
        ElseIf Not CheckBox3.Checked And Not CheckBox4.Checked Then
            TabControl1.TabPages.Clear()
            TabControl1.TabPages.Add(TabPage1)
            TabControl1.TabPages.Add(TabPage2)
        ElseIf Not CheckBox3.Checked Then
            TabControl1.TabPages.Clear()
            TabControl1.TabPages.Add(TabPage1)
        ElseIf Not CheckBox4.Checked Then
            TabControl1.TabPages.Clear()
            TabControl1.TabPages.Add(TabPage2)
        End If
    End Sub

    ''' <summary>
    ''' Changing either box only rebuilds the tabs. A list that was already searched stays bound to
    ''' its grid.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        TbPageKontrol()
    End Sub


    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        TbPageKontrol()
    End Sub

    ''' <summary>
    ''' Runs the BA query unless CheckBox3 is checked and the BS query unless CheckBox4 is checked,
    ''' then binds each result to its grid. A list whose box is checked keeps whatever it was bound
    ''' to before.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim SQL1 As String = ""
        Dim DS As New DataSet
        Dim T1 As New DataTable
        Dim T2 As New DataTable
        ' The second table of this file, index 1, is used below as a lookup from the upper-cased
        ' country name in column ad to the code in column kod.
        DS.ReadXml(Application.StartupPath + "\Ulkeler.xml")
        If CheckBox3.Checked = False Then
            SQL1 = ""
            ' siraNo numbers the groups 1 to n in order of the party's a_id, while the final ORDER
            ' BY sorts by VKN. The numbers shown can therefore be out of sequence in the sorted
            ' list.
            SQL1 = SQL1 & " SELECT ROW_NUMBER () over (order by tbl_001_cari.a_id) AS siraNo," & vbNewLine
            SQL1 = SQL1 & " tbl_001_cari.a_id, " & vbNewLine
            SQL1 = SQL1 & " tbl_001_cari.a_kod, " & vbNewLine
            SQL1 = SQL1 & " tbl_001_cari.a_adi AS unvan, " & vbNewLine
            SQL1 = SQL1 & " tbl_001_cari.a_vd, " & vbNewLine
            SQL1 = SQL1 & " tbl_001_cari.a_tckimlik AS tckimlikno, " & vbNewLine
            SQL1 = SQL1 & " ULKE.a_adi AS ulkead , " & vbNewLine
            SQL1 = SQL1 & " REPLACE(tbl_001_cari.a_vn,' ','') as vkno, " & vbNewLine
            ' COUNT is taken over header rows, so belgeSayisi is the number of documents a party
            ' has in the month.
            SQL1 = SQL1 & " COUNT(tbl_001_01_stkhmas.a_cari_id) AS belgeSayisi,  " & vbNewLine
            SQL1 = SQL1 & " ROUND(SUM(tbl_001_01_stkhmas.a_tuttop),0) AS Brut, " & vbNewLine
            SQL1 = SQL1 & " 0 AS alisBildirimi_Id ," & vbNewLine
            SQL1 = SQL1 & " SUM(tbl_001_01_stkhmas.a_kdvtop) AS Kdv,  " & vbNewLine
            ' The net amount is the gross total minus VAT, summed per party. This is the figure
            ' the threshold and the XML totals use.
            SQL1 = SQL1 & " SUM(tbl_001_01_stkhmas.a_tuttop - tbl_001_01_stkhmas.a_kdvtop) AS malHizmetBedeli  " & vbNewLine
            SQL1 = SQL1 & " FROM tbl_001_01_stkhmas " & vbNewLine
            SQL1 = SQL1 & " INNER JOIN tbl_001_cari ON tbl_001_01_stkhmas.a_cari_id = tbl_001_cari.a_id " & vbNewLine
            SQL1 = SQL1 & " LEFT OUTER JOIN tbl_001_01_mustahsil ON tbl_001_01_stkhmas.a_tur = tbl_001_01_mustahsil.a_tur " & vbNewLine
            SQL1 = SQL1 & " AND tbl_001_01_stkhmas.a_id = tbl_001_01_mustahsil.a_id " & vbNewLine
            ' A left join keeps parties that have no country. Their ulkead is NULL and gets an
            ' empty ulke below.
            SQL1 = SQL1 & " LEFT JOIN tbl_ulke as ULKE ON ULKE.a_id = tbl_001_cari.a_fulke " & vbNewLine
            SQL1 = SQL1 & " WHERE "
            ' The month comes from the combo's SelectedValue and the year from Val of the year
            ' text. Val gives 0 for text that does not start with a number, so such a year matches
            ' no rows.
            SQL1 = SQL1 & " Month(tbl_001_01_stkhmas.a_tarih) = " & CmbAY.SelectedValue & " AND  YEAR(tbl_001_01_stkhmas.a_tarih)=" & Val(Tyil.TextBox1.Text) & " " & vbNewLine
            ' Only these document types count toward BA. The BS query below uses its own list, and
            ' no value appears in both lists.
            SQL1 = SQL1 & " AND ( tbl_001_01_stkhmas.a_tur IN (17 ,12 ,13 ,18 ,19 ,21 ,54 ,22 ,88)) " & vbNewLine
            SQL1 = SQL1 & " GROUP BY tbl_001_cari.a_id, tbl_001_cari.a_kod, tbl_001_cari.a_adi,  tbl_001_cari.a_vd, tbl_001_cari.a_vn , ULKE.a_adi , tbl_001_cari.a_tckimlik " & vbNewLine
            ' With the default limit of 5000, a party whose net total is 4999.50 is left out and
            ' one at exactly 5000 is kept.
            SQL1 = SQL1 & " HAVING(SUM(tbl_001_01_stkhmas.a_tuttop - tbl_001_01_stkhmas.a_kdvtop) >= " & Tsayi1.D_Deger & ")  " & vbNewLine
            SQL1 = SQL1 & " ORDER BY REPLACE(tbl_001_cari.a_vn,' ','')" & vbNewLine
            ' The longer prefix is replaced first. Reversing the order would turn
            ' tbl_001_01_stkhmas into the KUL.tfrm prefix followed by "01_stkhmas". tbl_ulke has
            ' neither prefix and is left unchanged.
            SQL1 = Replace(SQL1, "tbl_001_01_", KUL.tper)
            SQL1 = Replace(SQL1, "tbl_001_", KUL.tfrm)
            T1 = SQL_TABLO(SQL1)
            ' ulke is added after the query because the country code comes from the XML lookup,
            ' not from the database. The XML writers emit this column.
            T1.Columns.Add("ulke")
            For Each row As DataRow In T1.Rows
                ' The country name is upper-cased with the current culture before it is matched
                ' against ad, so the names in the lookup file have to be stored in that same case.
                ' When nothing matches, ulke stays an empty string.
                If DS.Tables(1).Select("ad='" & row("ulkead").ToString.ToUpper & "'").Length = 0 Then
                    row("ulke") = ""
                Else
                    row("ulke") = DS.Tables(1).Select("ad='" & row("ulkead").ToString.ToUpper & "'")(0)("kod")
                End If
            Next
            XGBA.DataSource = T1
        End If
        ' Mirrors the BA query for the BS list. It uses the BS document types and writes its
        ' result to XGBS.
        If CheckBox4.Checked = False Then
            SQL1 = ""
            SQL1 = SQL1 & " SELECT ROW_NUMBER () over (order by tbl_001_cari.a_id) AS siraNo," & vbNewLine
            SQL1 = SQL1 & " tbl_001_cari.a_id, " & vbNewLine
            SQL1 = SQL1 & " tbl_001_cari.a_kod, " & vbNewLine
            SQL1 = SQL1 & " tbl_001_cari.a_adi AS unvan, " & vbNewLine
            SQL1 = SQL1 & " tbl_001_cari.a_vd, " & vbNewLine
            SQL1 = SQL1 & " tbl_001_cari.a_tckimlik AS tckimlikno, " & vbNewLine
            SQL1 = SQL1 & " ULKE.a_adi AS ulkead , " & vbNewLine
            SQL1 = SQL1 & " REPLACE(tbl_001_cari.a_vn,' ','') as vkno, " & vbNewLine
            SQL1 = SQL1 & " COUNT(tbl_001_01_stkhmas.a_cari_id) AS belgeSayisi,  " & vbNewLine
            SQL1 = SQL1 & " ROUND(SUM(tbl_001_01_stkhmas.a_tuttop),0) AS Burut , " & vbNewLine
            SQL1 = SQL1 & " 0 AS satisBildirimi_Id ," & vbNewLine
            SQL1 = SQL1 & " SUM(tbl_001_01_stkhmas.a_kdvtop) AS Kdv,  " & vbNewLine
            SQL1 = SQL1 & " SUM(tbl_001_01_stkhmas.a_tuttop - tbl_001_01_stkhmas.a_kdvtop) AS malHizmetBedeli  " & vbNewLine
            SQL1 = SQL1 & " FROM tbl_001_01_stkhmas " & vbNewLine
            SQL1 = SQL1 & " INNER JOIN tbl_001_cari ON tbl_001_01_stkhmas.a_cari_id = tbl_001_cari.a_id " & vbNewLine
            SQL1 = SQL1 & " LEFT OUTER JOIN tbl_001_01_mustahsil ON tbl_001_01_stkhmas.a_tur = tbl_001_01_mustahsil.a_tur " & vbNewLine
            SQL1 = SQL1 & " AND tbl_001_01_stkhmas.a_id = tbl_001_01_mustahsil.a_id " & vbNewLine
            SQL1 = SQL1 & " LEFT JOIN tbl_ulke as ULKE ON ULKE.a_id = tbl_001_cari.a_fulke " & vbNewLine
            SQL1 = SQL1 & " WHERE  "
            ' The same month, year and threshold filters apply as in the BA query, so both lists
            ' always cover the same period and limit.
            SQL1 = SQL1 & " Month(tbl_001_01_stkhmas.a_tarih) = " & CmbAY.SelectedValue & " AND  YEAR(tbl_001_01_stkhmas.a_tarih)=" & Val(Tyil.TextBox1.Text) & " " & vbNewLine
            SQL1 = SQL1 & " AND ( tbl_001_01_stkhmas.a_tur IN (10,11,14,15,16,20)) " & vbNewLine
            SQL1 = SQL1 & " GROUP BY tbl_001_cari.a_id, tbl_001_cari.a_kod, tbl_001_cari.a_adi,  tbl_001_cari.a_vd, tbl_001_cari.a_vn , ULKE.a_adi ,tbl_001_cari.a_tckimlik " & vbNewLine
            SQL1 = SQL1 & " HAVING(SUM(tbl_001_01_stkhmas.a_tuttop - tbl_001_01_stkhmas.a_kdvtop) >= " & Tsayi1.D_Deger & ")  " & vbNewLine
            SQL1 = SQL1 & " ORDER BY REPLACE(tbl_001_cari.a_vn,' ','')" & vbNewLine

            SQL1 = Replace(SQL1, "tbl_001_01_", KUL.tper)
            SQL1 = Replace(SQL1, "tbl_001_", KUL.tfrm)
            T2 = SQL_TABLO(SQL1)
            T2.Columns.Add("ulke")
            For Each row As DataRow In T2.Rows
                If DS.Tables(1).Select("ad='" & row("ulkead").ToString.ToUpper & "'").Length = 0 Then
                    row("ulke") = ""
                Else
                    row("ulke") = DS.Tables(1).Select("ad='" & row("ulkead").ToString.ToUpper & "'")(0)("kod")
                End If
            Next
            XGBS.DataSource = T2
        End If

    End Sub

    ''' <summary>
    ''' Closes the form without saving anything.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Close()
    End Sub

    ''' <summary>
    ''' Stores the XML of the list on the selected tab as one row per year, month and type in the
    ''' company's BaBsBey table. If a row already exists, it is replaced only after the user
    ''' confirms.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim SQL As String = ""
        Dim T1 As New DataTable
        Dim ls As Integer = 0
        Dim Z As String = ""
        Dim XD As String = ""
        ' The BA tab is stored as BA. Any other tab, or no tab shown, is stored as BS.
        ls = If(TabControl1.SelectedTab Is TabPage1, 0, 1)
        Dim MESAJ As String = ""
        SQL = ""
        ' The table name uses the company prefix KUL.tfrm, and the year is taken through Val, the
        ' same way as in the search queries.
        SQL = " Select *  from " & KUL.tfrm & "BaBsBey "
        SQL = SQL & " Where a_yil = " & Val(Tyil.TText) & " And a_ay =" & CmbAY.SelectedValue.ToString
        SQL = SQL & " And a_tur =" & IIf(ls = 0, "'BA'", "'BS'")
        T1 = SQL_TABLO(SQL)
        ' Any answer other than XL_Evet leaves the stored row unchanged and ends without the
        ' success message.
        If T1.Rows.Count > 0 Then
            MESAJ = Tyil.TText & " yılının " & CmbAY.SelectedValue & " ayına ait " & IIf(ls = 0, "BA", "BS") & " kayıtları bulunmuştur."
            MESAJ = MESAJ & vbNewLine & " Önceki kaydın üzerine yazılacaktır. Kabul ediyor musunuz?"
            Z = MKUTU(MESAJ, "EH", " UYARI!!")
            If Z = XL_Evet Then
                ' The VKN boxes are cleaned before the XML is built, because the writers read the
                ' box text as it stands at that moment.
                DuzVn.Metin.Text = Replace(DuzVn.Metin.Text, " ", "")
                DuzVn.Metin.Text = Replace(DuzVn.Metin.Text, "-", "")
                GonVn.Metin.Text = Replace(GonVn.Metin.Text, " ", "")
                GonVn.Metin.Text = Replace(GonVn.Metin.Text, "-", "")
                FVN.Metin.Text = Replace(FVN.Metin.Text, " ", "")
                FVN.Metin.Text = Replace(FVN.Metin.Text, "-", "")
                ' The new XML is built before the old row is deleted, so a failure while building
                ' it leaves the stored row in place.
                XD = If(ls = 0, BAXMLString(), BSXMLString())
                ' The old row is removed and the new one inserted as two separate SQL_KOS calls,
                ' with the same year, month and type values in both.
                SQL = "Delete From  " & KUL.tfrm & "BaBsBey "
                SQL = SQL & " Where a_yil = " & Val(Tyil.TText) & " And a_ay =" & CmbAY.SelectedValue.ToString
                SQL = SQL & " And a_tur =" & IIf(ls = 0, "'BA'", "'BS'")
                SQL_KOS(SQL)
                SQL = "INSERT INTO " & KUL.tfrm & "BaBsBey "
                SQL = SQL & "(a_yil,a_ay,a_tur,a_xml) " & " VALUES "
                SQL = SQL & "(" & Val(Tyil.TText) & ","
                SQL = SQL & CmbAY.SelectedValue & ","
                SQL = SQL & IIf(ls = 0, "'BA'", "'BS'") & ",'"
                ' Every apostrophe in the XML is doubled so it fits inside the single-quoted SQL
                ' literal. For example, a name containing ' is stored as ''.
                SQL = SQL & Replace(XD, "'", "''") & "')"
                SQL_KOS(SQL)
            Else
                Exit Sub
            End If
        Else
            DuzVn.Metin.Text = Replace(DuzVn.Metin.Text, " ", "")
            DuzVn.Metin.Text = Replace(DuzVn.Metin.Text, "-", "")
            GonVn.Metin.Text = Replace(GonVn.Metin.Text, " ", "")
            GonVn.Metin.Text = Replace(GonVn.Metin.Text, "-", "")
            FVN.Metin.Text = Replace(FVN.Metin.Text, " ", "")
            FVN.Metin.Text = Replace(FVN.Metin.Text, "-", "")
            XD = If(ls = 0, BAXMLString(), BSXMLString())
            SQL = "INSERT INTO " & KUL.tfrm & "BaBsBey "
            SQL = SQL & "(a_yil,a_ay,a_tur,a_xml) " & " VALUES "
            SQL = SQL & "(" & Val(Tyil.TText) & ","
            SQL = SQL & CmbAY.SelectedValue & ","
            SQL = SQL & IIf(ls = 0, "'BA'", "'BS'") & ",'"
            SQL = SQL & Replace(XD, "'", "''") & "')"
            SQL_KOS(SQL)
        End If
        ' The confirmation message is shown after either insert path.
        MESAJ = Tyil.TText & " yılının " & CmbAY.SelectedValue & " ayına ait " & IIf(ls = 0, "BA", "BS") & " kaydı oluşturmuştur."
        MKUTU(MESAJ, "T", " BİLGİ !!")
    End Sub
    Private Sub XmlOlustur()
        Dim DS As New DataSet
        Dim DS2 As New DataSet
        Dim TBeyanname As New DataTable
        Dim TGenel As New DataTable
        Dim TIdari As New DataTable
        Dim TDonem As New DataTable
        Dim TMukellef As New DataTable
        Dim THsv As New DataTable
        Dim TDuzenleyen As New DataTable
        Dim TGonderen As New DataTable
        Dim TYmm As New DataTable
        Dim TOzel As New DataTable
        Dim TAlisBildirimi As New DataTable
        Dim TBA As New DataTable
        Dim TSatisBildirimi As New DataTable
        Dim TBS As New DataTable
        Dim XmlGovde As String = ""
        Dim XmlGovde2 As String = ""
        If CheckBox3.Checked And CheckBox4.Checked Then
            MKUTU("XML dosyası oluşturulacak bilgi bulunmamaktadır.", "T", "UYARI")
            Exit Sub
        End If
        Dim VergiD As String = VDKod.Metin.Tag.ToString
        Dim VHsv As String

        TBeyanname.Columns.Add("beyanname_Id", GetType(Integer))
        TBeyanname.Columns.Add("kodVer", GetType(String))
        TBeyanname.Columns.Add("xmlns:xsi", GetType(String))
        TBeyanname.Columns.Add("xsi:noNamespaceSchemaLocation", GetType(String))
        For Each column As DataColumn In TBeyanname.Columns
            column.ColumnMapping = MappingType.Attribute
        Next
        TBeyanname.Rows.Add(0, "FORMBA_5", "http://www.w3.org/2001/XMLSchema-instance", "FORMBA_5.xsd")
        TGenel.Columns.Add("genel_Id", GetType(Integer))
        TGenel.Columns.Add("beyanname_Id", GetType(Integer))
        TGenel.Rows.Add(0, 0)
        TIdari.Columns.Add("vdKodu", GetType(String))
        TIdari.Columns.Add("idari_Id", GetType(Integer))
        TIdari.Columns.Add("genel_Id", GetType(Integer))
        TIdari.Rows.Add(VergiD, 0, 0)
        TDonem.Columns.Add("tip", GetType(String))
        TDonem.Columns.Add("yil", GetType(Integer))
        TDonem.Columns.Add("ay", GetType(Integer))
        TDonem.Columns.Add("idari_Id", GetType(Integer))
        TDonem.Rows.Add("aylik", Tyil.D_Deger(), CmbAY.SelectedValue, 0)
        TMukellef.Columns.Add("vergiNo", GetType(String))
        TMukellef.Columns.Add("soyadi", GetType(String))
        TMukellef.Columns.Add("adi", GetType(String))
        TMukellef.Columns.Add("tcKimlikNo", GetType(String))
        TMukellef.Columns.Add("ticSicilNo", GetType(String))
        TMukellef.Columns.Add("eposta", GetType(String))
        TMukellef.Columns.Add("alanKodu", GetType(String))
        TMukellef.Columns.Add("telNo", GetType(String))
        TMukellef.Columns.Add("genel_Id", GetType(Integer))
        TMukellef.Rows.Add(FVN.TText, FUnvan1.TText, FUnvan2.TText, FTCKimlik.TText, FTSicil.TText, FMail.TText, FBKod.TText, FTel7.TText, 0)
        THsv.Columns.Add("sifat", GetType(String))
        THsv.Columns("sifat").ColumnMapping = MappingType.Attribute
        THsv.Columns.Add("vergiNo", GetType(String))
        THsv.Columns.Add("soyadi", GetType(String))
        THsv.Columns.Add("adi", GetType(String))
        THsv.Columns.Add("tcKimlikNo", GetType(String))
        THsv.Columns.Add("ticSicilNo", GetType(String))
        THsv.Columns.Add("eposta", GetType(String))
        THsv.Columns.Add("alanKodu", GetType(String))
        THsv.Columns.Add("telNo", GetType(String))
        THsv.Columns.Add("genel_Id", GetType(Integer))
        VHsv = IIf(DuzSM.Checked, "temsilci", "mükellef")
        THsv.Rows.Add(VHsv, DuzVn.TText, DuzUnv.TText, DuzUnv2.TText, DuzTC.TText, DuzTsic.TText, DuzEposta.TText, DuzTKod.TText, DuzTel.TText, 0)

        TDuzenleyen.Columns.Add("vergiNo", GetType(String))
        TDuzenleyen.Columns.Add("soyadi", GetType(String))
        TDuzenleyen.Columns.Add("adi", GetType(String))
        TDuzenleyen.Columns.Add("tcKimlikNo", GetType(String))
        TDuzenleyen.Columns.Add("ticSicilNo", GetType(String))
        TDuzenleyen.Columns.Add("eposta", GetType(String))
        TDuzenleyen.Columns.Add("alanKodu", GetType(String))
        TDuzenleyen.Columns.Add("telNo", GetType(String))
        TDuzenleyen.Columns.Add("genel_Id", GetType(Integer))
        TDuzenleyen.Rows.Add(DuzVn.TText, DuzUnv.TText, DuzUnv2.TText, DuzTC.TText, DuzTsic.TText, DuzEposta.TText, DuzTKod.TText, DuzTel.TText, 0)

        TGonderen.Columns.Add("vergiNo", GetType(String))
        TGonderen.Columns.Add("soyadi", GetType(String))
        TGonderen.Columns.Add("adi", GetType(String))
        TGonderen.Columns.Add("tcKimlikNo", GetType(String))
        TGonderen.Columns.Add("ticSicilNo", GetType(String))
        TGonderen.Columns.Add("eposta", GetType(String))
        TGonderen.Columns.Add("alanKodu", GetType(String))
        TGonderen.Columns.Add("telNo", GetType(String))
        TGonderen.Columns.Add("genel_Id", GetType(Integer))
        TGonderen.Rows.Add(GonVn.TText, GonUnv.TText, GonUnv2.TText, GonTC.TText, GonTSic.TText, GonEposta.TText, GonTKod.TText, GonTel.TText, 0)

        TYmm.Columns.Add("vergiNo", GetType(String))
        TYmm.Columns.Add("soyadi", GetType(String))
        TYmm.Columns.Add("adi", GetType(String))
        TYmm.Columns.Add("tcKimlikNo", GetType(String))
        TYmm.Columns.Add("ticSicilNo", GetType(String))
        TYmm.Columns.Add("eposta", GetType(String))
        TYmm.Columns.Add("alanKodu", GetType(String))
        TYmm.Columns.Add("telNo", GetType(String))
        TYmm.Columns.Add("genel_Id", GetType(Integer))
        TYmm.Rows.Add(YMMVn.TText, YMMUnv.TText, YMMUnv2.TText, YMMTC.TText, YMMTSic.TText, YMMEPosta.TText, YMMTKod.TText, YMMTel.TText, 0)

        TOzel.Columns.Add("ozel_Id", GetType(Integer))
        TOzel.Columns.Add("toplamAlimBedeli", GetType(Long))
        TOzel.Columns.Add("beyanname_Id", GetType(Integer))

        If CheckBox3.Checked = False Then
            Dim sw As New StringWriter

            TAlisBildirimi.Columns.Add("alisBildirimi_Id", GetType(Integer))
            TAlisBildirimi.Columns.Add("ozel_Id", GetType(Integer))
            TAlisBildirimi.Rows.Add(0, 0)
            TBA = XGBA.DataSource
            TBA.Columns.Remove("a_id")
            TBA.Columns.Remove("a_kod")
            TBA.Columns.Remove("a_vd")
            TBA.Columns.Remove("ulkead")
            TBA.Columns.Remove("KDV")
            TBA.Columns.Remove("Burut")

            TBA = TBA.Copy
            TBeyanname.TableName = "beyanname"
            TGenel.TableName = "genel"
            TIdari.TableName = "idari"
            TDonem.TableName = "donem"
            TMukellef.TableName = "mukellef"
            THsv.TableName = "hsv"
            TDuzenleyen.TableName = "duzenleyen"
            TGonderen.TableName = "gonderen"
            TYmm.TableName = "ymm"
            TOzel.TableName = "ozel"
            TAlisBildirimi.TableName = "alisBildirimi"
            TBA.TableName = "ba"
            DS.Tables.Add(TBeyanname)
            DS.Tables.Add(TGenel)
            DS.Tables.Add(TIdari)
            DS.Tables.Add(TDonem)
            DS.Tables.Add(TMukellef)
            DS.Tables.Add(THsv)
            DS.Tables.Add(TDuzenleyen)
            DS.Tables.Add(TGonderen)
            DS.Tables.Add(TYmm)
            DS.Tables.Add(TOzel)
            DS.Tables.Add(TAlisBildirimi)
            DS.Tables.Add(TBA)

            Dim PRel As New DataRelation("BARelation", TBeyanname.Columns.Item("beyanname_Id"), TGenel.Columns.Item("beyanname_Id"))
            Dim G2Rel As New DataRelation("Grel", TGenel.Columns.Item("genel_Id"), TIdari.Columns.Item("genel_Id"))
            DS.Relations.Add(PRel)
            DS.Relations.Add(G2Rel)

            DS.WriteXml(sw)
            XmlGovde = sw.ToString

        End If
        If CheckBox4.Checked = False Then
            Dim sw As New StringWriter
            TSatisBildirimi.Columns.Add("satisBildirimi_Id", GetType(Integer))
            TSatisBildirimi.Columns.Add("ozel_Id", GetType(Integer))
            TSatisBildirimi.Rows.Add(0, 0)
            TBS = XGBS.DataSource
            TBS.Columns.Remove("a_id")
            TBS.Columns.Remove("a_kod")
            TBS.Columns.Remove("a_vd")
            TBS.Columns.Remove("ulkead")
            TBS.Columns.Remove("KDV")
            TBS.Columns.Remove("Burut")
            TBS = TBS.Copy
            Dim TBeyanname2 As New DataTable
            Dim TGenel2 As New DataTable
            Dim TIdari2 As New DataTable
            Dim TDonem2 As New DataTable
            Dim TMukellef2 As New DataTable
            Dim THsv2 As New DataTable
            Dim TDuzenleyen2 As New DataTable
            Dim TGonderen2 As New DataTable
            Dim TYmm2 As New DataTable
            Dim TOzel2 As New DataTable
            TBeyanname2.TableName = "beyanname"
            TGenel2.TableName = "genel"
            TIdari2.TableName = "idari"
            TDonem2.TableName = "donem"
            TMukellef2.TableName = "mukellef"
            THsv2.TableName = "hsv"
            TDuzenleyen2.TableName = "duzenleyen"
            TGonderen2.TableName = "gonderen"
            TYmm2.TableName = "ymm"
            TOzel2.TableName = "ozel"
            TSatisBildirimi.TableName = "satisBildirimi"
            TBS.TableName = "bs"
            TBeyanname2 = TBeyanname.Copy
            TGenel2 = TGenel.Copy
            TIdari2 = TIdari.Copy
            TDonem2 = TDonem.Copy
            TMukellef2 = TMukellef.Copy
            THsv2 = THsv.Copy
            TDuzenleyen2 = TDuzenleyen.Copy
            TGonderen2 = TGonderen.Copy
            TYmm2 = TYmm.Copy
            TOzel2 = TOzel.Copy
            DS2.Tables.Add(TBeyanname2)
            DS2.Tables.Add(TGenel2)
            DS2.Tables.Add(TIdari2)
            DS2.Tables.Add(TDonem2)
            DS2.Tables.Add(TMukellef2)
            DS2.Tables.Add(THsv2)
            DS2.Tables.Add(TDuzenleyen2)
            DS2.Tables.Add(TGonderen2)
            DS2.Tables.Add(TYmm2)
            DS2.Tables.Add(TOzel2)
            DS2.Tables.Add(TSatisBildirimi)
            DS2.Tables.Add(TBS)
            DS2.WriteXml(sw)
            XmlGovde2 = sw.ToString
        End If
    End Sub

    ''' <summary>
    ''' When checked, it first saves the preparer boxes into the D fields and then fills them with
    ''' the company snapshot. When unchecked, it restores the saved values. The first check on load
    ''' saves the values loaded from a_duzadi, a_duzvno and a_duzeposta, so unchecking brings those
    ''' back. DuzTC is not changed by either branch.
    ''' </summary>
    Private Sub DuzMukellef_CheckedChanged(sender As Object, e As EventArgs) Handles DuzMukellef.CheckedChanged
        If DuzMukellef.Checked = True Then
            DVeNo = DuzVn.TText
            DUNV1 = DuzUnv.TText
            DUNV2 = DuzUnv2.TText
            DTSic = DuzTsic.TText
            Dposta = DuzEposta.TText
            DTelKod = DuzTKod.TText
            DTelefon = DuzTel.TText

            DuzVn.Metin.Text = FVeNo
            DuzUnv.Metin.Text = FUNV1
            DuzUnv2.Metin.Text = FUNV2
            DuzTsic.Metin.Text = FTSic
            DuzEposta.Metin.Text = Fposta
            DuzTKod.Metin.Text = FTelKod
            DuzTel.Metin.Text = FTelefon
        Else

            DuzVn.Metin.Text = DVeNo
            DuzUnv.Metin.Text = DUNV1
            DuzUnv2.Metin.Text = DUNV2
            DuzTsic.Metin.Text = DTSic
            DuzEposta.Metin.Text = Dposta
            DuzTKod.Metin.Text = DTelKod
            DuzTel.Metin.Text = DTelefon
        End If
    End Sub
    ''' <summary>
    ''' Works the same way as the preparer handler for the sender boxes and the G fields. GonTC is
    ''' not changed by either branch. Until the box has been checked once, the G fields are Nothing.
    ''' </summary>
    Private Sub BilMukellef_CheckedChanged(sender As Object, e As EventArgs) Handles BilMukellef.CheckedChanged
        If BilMukellef.Checked = True Then
            GVeNo = GonVn.TText
            GUNV1 = GonUnv.TText
            GUNV2 = GonUnv2.TText
            GTSic = GonTSic.TText
            Gposta = GonEposta.TText
            GTelKod = GonTKod.TText
            GTelefon = GonTel.TText

            GonVn.Metin.Text = FVeNo
            GonUnv.Metin.Text = FUNV1
            GonUnv2.Metin.Text = FUNV2
            GonTSic.Metin.Text = FTSic
            GonEposta.Metin.Text = Fposta
            GonTKod.Metin.Text = FTelKod
            GonTel.Metin.Text = FTelefon
        Else

            GonVn.Metin.Text = GVeNo
            GonUnv.Metin.Text = GUNV1
            GonUnv2.Metin.Text = GUNV2
            GonTSic.Metin.Text = GTSic
            GonEposta.Metin.Text = Gposta
            GonTKod.Metin.Text = GTelKod
            GonTel.Metin.Text = GTelefon
        End If
    End Sub

    ''' <summary>
    ''' Builds the FORMBA_5 document as text, element by element. The ISO-8859-9 declaration matches
    ''' the encoding that SimpleButton1 writes with. The same string is also stored in the database
    ''' by SimpleButton3. Name values and unvan pass through XmlMetin. Other values are inserted
    ''' exactly as they appear in the boxes and rows.
    ''' </summary>
    Private Function BAXMLString() As String
        Dim XD As String = ""
        XD = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "ISO-8859-9" & Chr(34) & "?>" & vbNewLine
        XD = XD & "<beyanname kodVer=" & Chr(34) & "FORMBA_5" & Chr(34) & " xmlns:xsi=" & Chr(34) & "http://www.w3.org/2001/XMLSchema-instance" & Chr(34) &
             " xsi:noNamespaceSchemaLocation=" & Chr(34) & "FORMBA_5.xsd" & Chr(34) & " > " & vbNewLine
        XD = XD & vbTab & "<genel>" & vbNewLine
        XD = XD & vbTab & vbTab & "<idari>" & vbNewLine
        ' vdKodu is the tax office code that Load put in Tag.
        XD = XD & vbTab & vbTab & vbTab & "<vdKodu>" & VDKod.Metin.Tag.ToString & "</vdKodu>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<donem>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & vbTab & "<tip>aylik</tip>" & vbNewLine
        ' The year is written from the year box's text, while the month is the month combo's
        ' SelectedValue.
        XD = XD & vbTab & vbTab & vbTab & vbTab & "<yil>" & Tyil.TText & "</yil>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & vbTab & "<ay>" & CmbAY.SelectedValue & "</ay>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "</donem>" & vbNewLine
        XD = XD & vbTab & vbTab & "</idari>" & vbNewLine
        XD = XD & vbTab & vbTab & "<mukellef>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<vergiNo>" & FVN.TText & "</vergiNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<soyadi>" & XmlMetin(FUnvan1.TText) & "</soyadi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<adi>" & XmlMetin(FUnvan2.TText) & "</adi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<tcKimlikNo>" & FTCKimlik.TText & "</tcKimlikNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & vbTab & "<ticSicilNo>" & FTSicil.TText & "</ticSicilNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<eposta>" & FMail.TText & "</eposta>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<alanKodu>" & FBKod.TText & "</alanKodu>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<telNo>" & FTel7.TText & "</telNo>" & vbNewLine
        XD = XD & vbTab & vbTab & "</mukellef>" & vbNewLine
        ' The hsv sifat attribute is "temsilci" when DuzSM is checked and "kendisi" otherwise. The
        ' element content repeats the preparer boxes.
        XD = XD & vbTab & vbTab & "<hsv sifat=" & Chr(34) & IIf(DuzSM.Checked, "temsilci", "kendisi") & Chr(34) & ">" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<vergiNo>" & DuzVn.TText & "</vergiNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<soyadi>" & XmlMetin(DuzUnv.TText) & "</soyadi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<adi>" & XmlMetin(DuzUnv2.TText) & "</adi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<tcKimlikNo>" & DuzTC.TText & "</tcKimlikNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<ticSicilNo>" & DuzTsic.TText & "</ticSicilNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<eposta>" & DuzEposta.TText & "</eposta>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<alanKodu>" & DuzTKod.TText & "</alanKodu>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<telNo>" & DuzTel.TText & "</telNo>" & vbNewLine
        XD = XD & vbTab & vbTab & "</hsv>" & vbNewLine

        ' duzenleyen carries the same preparer values as hsv.
        XD = XD & vbTab & vbTab & "<duzenleyen>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<vergiNo>" & DuzVn.TText & "</vergiNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<soyadi>" & XmlMetin(DuzUnv.TText) & "</soyadi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<adi>" & XmlMetin(DuzUnv2.TText) & "</adi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<tcKimlikNo>" & DuzTC.TText & "</tcKimlikNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<ticSicilNo>" & DuzTsic.TText & "</ticSicilNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<eposta>" & DuzEposta.TText & "</eposta>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<alanKodu>" & DuzTKod.TText & "</alanKodu>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<telNo>" & DuzTel.TText & "</telNo>" & vbNewLine
        XD = XD & vbTab & vbTab & "</duzenleyen>" & vbNewLine

        ' gonderen comes from the sender boxes. These hold the company snapshot while BilMukellef
        ' is checked.
        XD = XD & vbTab & vbTab & "<gonderen>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<vergiNo>" & GonVn.TText & "</vergiNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<soyadi>" & XmlMetin(GonUnv.TText) & "</soyadi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<adi>" & XmlMetin(GonUnv2.TText) & "</adi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<tcKimlikNo>" & GonTC.TText & "</tcKimlikNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<ticSicilNo>" & GonTSic.TText & "</ticSicilNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<eposta>" & GonEposta.TText & "</eposta>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<alanKodu>" & GonTKod.TText & "</alanKodu>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<telNo>" & GonTel.TText & "</telNo>" & vbNewLine
        XD = XD & vbTab & vbTab & "</gonderen>" & vbNewLine

        XD = XD & vbTab & vbTab & "<ymm>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<vergiNo>" & YMMVn.TText & "</vergiNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<soyadi>" & YMMUnv.TText & "</soyadi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<adi>" & YMMUnv2.TText & "</adi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<tcKimlikNo>" & YMMTC.TText & "</tcKimlikNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<ticSicilNo>" & YMMTSic.TText & "</ticSicilNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<eposta>" & YMMEPosta.TText & "</eposta>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<alanKodu>" & YMMTKod.TText & "</alanKodu>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<telNo>" & YMMTel.TText & "</telNo>" & vbNewLine
        XD = XD & vbTab & vbTab & "</ymm>" & vbNewLine

        XD = XD & vbTab & "</genel>" & vbNewLine

        XD = XD & vbTab & "<ozel>" & vbNewLine
        XD = XD & vbTab & vbTab & "<alisBildirimi>" & vbNewLine
        Dim ca As Decimal = 0
        ' The loop reads the table bound to XGBA by the last search, so a BA search must have run.
        ' Values are joined with the & operator, which formats numbers using the current culture.
        For Each row As DataRow In XGBA.DataSource.Rows
            XD = XD & vbTab & vbTab & vbTab & "<ba>" & vbNewLine
            ' siraNo is the ROW_NUMBER value from the query, written in the grid's row order.
            XD = XD & vbTab & vbTab & vbTab & vbTab & "<siraNo>" & row("siraNo") & "</siraNo>" & vbNewLine
            XD = XD & vbTab & vbTab & vbTab & vbTab & "<unvan>" & XmlMetin(row("unvan")) & "</unvan>" & vbNewLine
            XD = XD & vbTab & vbTab & vbTab & vbTab & "<ulke>" & row("ulke") & "</ulke>" & vbNewLine
            XD = XD & vbTab & vbTab & vbTab & vbTab & "<vkno>" & row("vkno") & "</vkno>" & vbNewLine
            XD = XD & vbTab & vbTab & vbTab & vbTab & "<tckimlikno>" & row("tckimlikno") & "</tckimlikno>" & vbNewLine
            XD = XD & vbTab & vbTab & vbTab & vbTab & "<belgeSayisi>" & row("belgeSayisi") & "</belgeSayisi>" & vbNewLine
            XD = XD & vbTab & vbTab & vbTab & vbTab & "<malHizmetBedeli>" & row("malHizmetBedeli") & "</malHizmetBedeli>" & vbNewLine
            XD = XD & vbTab & vbTab & vbTab & "</ba>" & vbNewLine
            ' The running total keeps the fractions of every row and is rounded to a whole number
            ' only when written, with halves going to even. For example, rows of 1000.6 and
            ' 2000.6 give 3001.2, written as 3001. The malHizmetBedeli values written above are
            ' not rounded.
            ca = ca + row("malHizmetBedeli")
        Next
        XD = XD & vbTab & vbTab & "</alisBildirimi>" & vbNewLine
        ' The total is written after the list and is the sum built in the loop, rounded.
        XD = XD & vbTab & vbTab & "<toplamAlimBedeli>" & Math.Round(ca).ToString & "</toplamAlimBedeli>" & vbNewLine

        XD = XD & vbTab & "</ozel>" & vbNewLine

        XD = XD & "</beyanname>" & vbNewLine
        Return XD
    End Function

    ''' <summary>
    ''' Builds the FORMBS_5 document with the same layout as the BA writer. The differences are the
    ''' form code, the satisBildirimi and bs element names, and the toplamSatisBedeli total. A
    ''' change to one writer usually needs the same change in the other.
    ''' </summary>
    Private Function BSXMLString() As String
        Dim XD As String = ""
        XD = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "ISO-8859-9" & Chr(34) & "?>" & vbNewLine
        XD = XD & "<beyanname kodVer=" & Chr(34) & "FORMBS_5" & Chr(34) & " xmlns:xsi=" & Chr(34) & "http://www.w3.org/2001/XMLSchema-instance" & Chr(34) &
             " xsi:noNamespaceSchemaLocation=" & Chr(34) & "FORMBS_5.xsd" & Chr(34) & " > " & vbNewLine
        XD = XD & vbTab & "<genel>" & vbNewLine
        XD = XD & vbTab & vbTab & "<idari>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<vdKodu>" & VDKod.Metin.Tag.ToString & "</vdKodu>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<donem>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & vbTab & "<tip>aylik</tip>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & vbTab & "<yil>" & Tyil.TText & "</yil>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & vbTab & "<ay>" & CmbAY.SelectedValue & "</ay>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "</donem>" & vbNewLine
        XD = XD & vbTab & vbTab & "</idari>" & vbNewLine
        XD = XD & vbTab & vbTab & "<mukellef>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<vergiNo>" & FVN.TText & "</vergiNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<soyadi>" & XmlMetin(FUnvan1.TText) & "</soyadi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<adi>" & XmlMetin(FUnvan2.TText) & "</adi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<tcKimlikNo>" & FTCKimlik.TText & "</tcKimlikNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<ticSicilNo>" & FTSicil.TText & "</ticSicilNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<eposta>" & FMail.TText & "</eposta>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<alanKodu>" & FBKod.TText & "</alanKodu>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<telNo>" & FTel7.TText & "</telNo>" & vbNewLine
        XD = XD & vbTab & vbTab & "</mukellef>" & vbNewLine
        ' The sifat attribute is chosen the same way as in the BA writer.
        XD = XD & vbTab & vbTab & "<hsv sifat=" & Chr(34) & IIf(DuzSM.Checked, "temsilci", "kendisi") & Chr(34) & ">" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<vergiNo>" & DuzVn.TText & "</vergiNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<soyadi>" & XmlMetin(DuzUnv.TText) & "</soyadi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<adi>" & XmlMetin(DuzUnv2.TText) & "</adi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<tcKimlikNo>" & DuzTC.TText & "</tcKimlikNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<ticSicilNo>" & DuzTsic.TText & "</ticSicilNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<eposta>" & DuzEposta.TText & "</eposta>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<alanKodu>" & DuzTKod.TText & "</alanKodu>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<telNo>" & DuzTel.TText & "</telNo>" & vbNewLine
        XD = XD & vbTab & vbTab & "</hsv>" & vbNewLine

        XD = XD & vbTab & vbTab & "<duzenleyen>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<vergiNo>" & DuzVn.TText & "</vergiNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<soyadi>" & XmlMetin(DuzUnv.TText) & "</soyadi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<adi>" & XmlMetin(DuzUnv2.TText) & "</adi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<tcKimlikNo>" & DuzTC.TText & "</tcKimlikNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<ticSicilNo>" & DuzTsic.TText & "</ticSicilNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<eposta>" & DuzEposta.TText & "</eposta>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<alanKodu>" & DuzTKod.TText & "</alanKodu>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<telNo>" & DuzTel.TText & "</telNo>" & vbNewLine
        XD = XD & vbTab & vbTab & "</duzenleyen>" & vbNewLine

        XD = XD & vbTab & vbTab & "<gonderen>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<vergiNo>" & GonVn.TText & "</vergiNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<soyadi>" & XmlMetin(GonUnv.TText) & "</soyadi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<adi>" & XmlMetin(GonUnv2.TText) & "</adi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<tcKimlikNo>" & GonTC.TText & "</tcKimlikNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<ticSicilNo>" & GonTSic.TText & "</ticSicilNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<eposta>" & GonEposta.TText & "</eposta>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<alanKodu>" & GonTKod.TText & "</alanKodu>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<telNo>" & GonTel.TText & "</telNo>" & vbNewLine
        XD = XD & vbTab & vbTab & "</gonderen>" & vbNewLine

        XD = XD & vbTab & vbTab & "<ymm>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<vergiNo>" & YMMVn.TText & "</vergiNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<soyadi>" & YMMUnv.TText & "</soyadi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<adi>" & YMMUnv2.TText & "</adi>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<tcKimlikNo>" & YMMTC.TText & "</tcKimlikNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<ticSicilNo>" & YMMTSic.TText & "</ticSicilNo>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<eposta>" & YMMEPosta.TText & "</eposta>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<alanKodu>" & YMMTKod.TText & "</alanKodu>" & vbNewLine
        XD = XD & vbTab & vbTab & vbTab & "<telNo>" & YMMTel.TText & "</telNo>" & vbNewLine
        XD = XD & vbTab & vbTab & "</ymm>" & vbNewLine

        XD = XD & vbTab & "</genel>" & vbNewLine

        XD = XD & vbTab & "<ozel>" & vbNewLine
        XD = XD & vbTab & vbTab & "<satisBildirimi>" & vbNewLine
        Dim ca As Decimal = 0
        ' This loop reads the table bound to XGBS, so a BS search must have run first.
        For Each row As DataRow In XGBS.DataSource.Rows
            XD = XD & vbTab & vbTab & vbTab & "<bs>" & vbNewLine
            XD = XD & vbTab & vbTab & vbTab & vbTab & "<siraNo>" & row("siraNo") & "</siraNo>" & vbNewLine
            XD = XD & vbTab & vbTab & vbTab & vbTab & "<unvan>" & XmlMetin(row("unvan")) & "</unvan>" & vbNewLine
            XD = XD & vbTab & vbTab & vbTab & vbTab & "<ulke>" & row("ulke") & "</ulke>" & vbNewLine
            XD = XD & vbTab & vbTab & vbTab & vbTab & "<vkno>" & row("vkno") & "</vkno>" & vbNewLine
            XD = XD & vbTab & vbTab & vbTab & vbTab & "<tckimlikno>" & row("tckimlikno") & "</tckimlikno>" & vbNewLine
            XD = XD & vbTab & vbTab & vbTab & vbTab & "<belgeSayisi>" & row("belgeSayisi") & "</belgeSayisi>" & vbNewLine
            XD = XD & vbTab & vbTab & vbTab & vbTab & "<malHizmetBedeli>" & row("malHizmetBedeli") & "</malHizmetBedeli>" & vbNewLine
            XD = XD & vbTab & vbTab & vbTab & "</bs>" & vbNewLine
            ' The total is summed and rounded the same way as in the BA writer.
            ca = ca + row("malHizmetBedeli")
        Next
        XD = XD & vbTab & vbTab & "</satisBildirimi>" & vbNewLine
        ' The rounded sum of the BS rows is written after the list closes.
        XD = XD & vbTab & vbTab & "<toplamSatisBedeli>" & Math.Round(ca).ToString & "</toplamSatisBedeli>" & vbNewLine

        XD = XD & vbTab & "</ozel>" & vbNewLine

        XD = XD & "</beyanname>" & vbNewLine
        Return XD
    End Function

    ''' <summary>
    ''' Exports only the grid on the selected tab to the chosen .xlsx file. Cancelling the dialog
    ''' does nothing. When no tab is shown, nothing is exported even after a file is chosen.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim XXFile As String = ""
        Svfl.Filter = "Excel(*.xlsx)|*.xlsx"
        If Svfl.ShowDialog = Windows.Forms.DialogResult.OK Then
            XXFile = Svfl.FileName
        Else
            Exit Sub
        End If
        If TabControl1.SelectedTab Is TabPage1 Then XGBA.GridControl1.ExportToXlsx(XXFile)
        If TabControl1.SelectedTab Is TabPage2 Then XGBS.GridControl1.ExportToXlsx(XXFile)
    End Sub

    ''' <summary>
    ''' The VKN boxes are cleaned before the XML is built, so the file holds the VKNs without spaces
    ''' or hyphens. The visible boxes change as well.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim XXFile As String = ""
        DuzVn.Metin.Text = Replace(DuzVn.Metin.Text, " ", "")
        DuzVn.Metin.Text = Replace(DuzVn.Metin.Text, "-", "")
        GonVn.Metin.Text = Replace(GonVn.Metin.Text, " ", "")
        GonVn.Metin.Text = Replace(GonVn.Metin.Text, "-", "")
        FVN.Metin.Text = Replace(FVN.Metin.Text, " ", "")
        FVN.Metin.Text = Replace(FVN.Metin.Text, "-", "")

        Svfl.Filter = "XML(*.xml)|*.xml"
        If Svfl.ShowDialog = Windows.Forms.DialogResult.OK Then
            XXFile = Svfl.FileName
            ' Passing False overwrites any existing file. The ISO-8859-9 encoding matches the
            ' declaration written by both XML builders. Because the file is opened before the tab
            ' is checked, having no tab shown leaves an empty file.
            Using sw2 As New StreamWriter(XXFile, False, System.Text.Encoding.GetEncoding("ISO-8859-9"))
                Dim XString As String = ""
                ' Only the writer for the selected tab runs, so the file contains one form, either
                ' BA or BS.
                If TabControl1.SelectedTab Is TabPage1 Then
                    XString = BAXMLString()
                    sw2.Write(XString)
                    sw2.Flush()
                    sw2.Close()
                End If
                If TabControl1.SelectedTab Is TabPage2 Then
                    XString = BSXMLString()
                    sw2.Write(XString)
                    sw2.Flush()
                    sw2.Close()
                End If
            End Using
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Collects the period header, the taxpayer, preparer, sender and ymm identities, and the list
    ''' for the selected tab into separate tables. It then opens the BaBsBeyanname.frx report in a
    ''' viewer window with these tables. The report receives the values as they stand in the boxes,
    ''' without the VKN cleaning that the save and XML paths apply.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim anadegistir As New DataTable
        Dim anadegistir1 As New DataTable
        Dim anadegistir2 As New DataTable
        Dim anadegistir3 As New DataTable
        Dim anadegistir4 As New DataTable
        Dim anadegistir5 As New DataTable
        Dim anadegistir6 As New DataTable
        Dim anadegistir7 As New DataTable
        Dim anadegistir8 As New DataTable
        Dim anadegistir9 As New DataTable
        anadegistir.Columns.Add("VDadi", GetType(String))
        anadegistir.Columns.Add("VDKodu", GetType(String))
        anadegistir.Columns.Add("BeyanTipi", GetType(String))
        anadegistir.Columns.Add("yil", GetType(Integer))
        anadegistir.Columns.Add("ay", GetType(Integer))
        anadegistir.Columns.Add("Tur", GetType(String))
        ' The header row carries the tax office name and code, the monthly period and a title. The
        ' title is "BA Beyannamesi" only while the BA tab is selected.
        anadegistir.Rows.Add(VDKod.TText, VDKod.Metin.Tag, "aylik", Tyil.D_Deger, CmbAY.SelectedValue, IIf(TabControl1.SelectedTab Is TabPage1, "BA Beyannamesi", "BS Beyannamesi"))

        ' The taxpayer table has the same identity columns as the XML mukellef element.
        anadegistir1.Columns.Add("vergiNo", GetType(String))
        anadegistir1.Columns.Add("soyadi", GetType(String))
        anadegistir1.Columns.Add("adi", GetType(String))
        anadegistir1.Columns.Add("tcKimlikNo", GetType(String))
        anadegistir1.Columns.Add("ticSicilNo", GetType(String))
        anadegistir1.Columns.Add("eposta", GetType(String))
        anadegistir1.Columns.Add("alanKodu", GetType(String))
        anadegistir1.Columns.Add("telNo", GetType(String))
        anadegistir1.Rows.Add(FVN.TText, FUnvan1.TText, FUnvan2.TText, FTCKimlik.TText, FTSicil.TText, FMail.TText, FBKod.TText, FTel7.TText)

        anadegistir2.Columns.Add("vergiNo", GetType(String))
        anadegistir2.Columns.Add("soyadi", GetType(String))
        anadegistir2.Columns.Add("adi", GetType(String))
        anadegistir2.Columns.Add("tcKimlikNo", GetType(String))
        anadegistir2.Columns.Add("ticSicilNo", GetType(String))
        anadegistir2.Columns.Add("eposta", GetType(String))
        anadegistir2.Columns.Add("alanKodu", GetType(String))
        anadegistir2.Columns.Add("telNo", GetType(String))
        anadegistir2.Columns.Add("genel_Id", GetType(Integer))
        ' The preparer table is filled from the Duz boxes, which hold the company snapshot while
        ' DuzMukellef is checked.
        anadegistir2.Rows.Add(DuzVn.TText, DuzUnv.TText, DuzUnv2.TText, DuzTC.TText, DuzTsic.TText, DuzEposta.TText, DuzTKod.TText, DuzTel.TText, 0)

        anadegistir3.Columns.Add("vergiNo", GetType(String))
        anadegistir3.Columns.Add("soyadi", GetType(String))
        anadegistir3.Columns.Add("adi", GetType(String))
        anadegistir3.Columns.Add("tcKimlikNo", GetType(String))
        anadegistir3.Columns.Add("ticSicilNo", GetType(String))
        anadegistir3.Columns.Add("eposta", GetType(String))
        anadegistir3.Columns.Add("alanKodu", GetType(String))
        anadegistir3.Columns.Add("telNo", GetType(String))
        anadegistir3.Columns.Add("genel_Id", GetType(Integer))
        anadegistir3.Rows.Add(GonVn.TText, GonUnv.TText, GonUnv2.TText, GonTC.TText, GonTSic.TText, GonEposta.TText, GonTKod.TText, GonTel.TText, 0)


        anadegistir4.Columns.Add("vergiNo", GetType(String))
        anadegistir4.Columns.Add("soyadi", GetType(String))
        anadegistir4.Columns.Add("adi", GetType(String))
        anadegistir4.Columns.Add("tcKimlikNo", GetType(String))
        anadegistir4.Columns.Add("ticSicilNo", GetType(String))
        anadegistir4.Columns.Add("eposta", GetType(String))
        anadegistir4.Columns.Add("alanKodu", GetType(String))
        anadegistir4.Columns.Add("telNo", GetType(String))
        anadegistir4.Columns.Add("genel_Id", GetType(Integer))
        anadegistir4.Rows.Add(YMMVn.TText, YMMUnv.TText, YMMUnv2.TText, YMMTC.TText, YMMTSic.TText, YMMEPosta.TText, YMMTKod.TText, YMMTel.TText, 0)

        ' Both copies below are taken whatever tab is selected. IIf also evaluates both branches.
        ' A list that was never searched is passed as an empty table.
        anadegistir5 = XGBA.DataSource
        anadegistir6 = XGBS.DataSource
        If anadegistir5 IsNot Nothing Then anadegistir8 = anadegistir5.Copy
        If anadegistir6 IsNot Nothing Then anadegistir9 = anadegistir6.Copy

        ' The report file name and the R_TUR value "DATA5" are handed to FR_Goster along with the
        ' tables built above.
        Dim Yeni0 As New FR_Goster
        Yeni0.R_TUR = "DATA5"
        Yeni0.R_DOSYA = "BaBsBeyanname.frx"
        Yeni0.R_VERI = anadegistir
        Yeni0.R_VERI1 = anadegistir1
        Yeni0.R_VERI2 = anadegistir2
        Yeni0.R_VERI3 = anadegistir3
        Yeni0.R_VERI4 = anadegistir4
        ' The BA tab selects the BA copy. Any other state selects BS.
        Yeni0.R_VERI5 = IIf(TabControl1.SelectedTab Is TabPage1, anadegistir8, anadegistir9)
        ' The viewer opens as an MDI child of F_ANA and is not modal, so this form stays usable
        ' while the report is open.
        Yeni0.MdiParent = F_ANA
        Yeni0.Show()
    End Sub
End Class
