' Lists the documents tied to one invoice, each with its delivery address, in a grid. On load, the
' customer's current address is read first into three labels, the grid columns are defined, and
' the linked documents are queried. Any document without its own address row then takes the
' address from those labels, which is why the address query must run before the document loop.
Imports eyaz.eyazdll4
Imports eyaz.eyaz_belge_tasarim
Imports System.Windows.Forms.Screen
Imports System.Drawing.Printing
Imports eyaz.izgaraprop

Public Class FATURA_IRS
    Private Sub FATURA_IRS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim strsql As String
        Dim izgara As New eyaz.eyazdll4.IZGARA
        Dim dtableb As New DataTable
        Dim i As Integer = 0

        '##################################################################################################################
        '>>>>CARININ GEÇERLİ ADRESİNİ BUL
        '##################################################################################################################
        Dim DTABLO4 As New DataTable
        strsql = ""
        strsql = "SELECT a_kod, a_adi, a_fadres1, a_fadres2, a_fadres3"
        strsql = strsql & " FROM " & eyaz.eyazdll4.KUL.tfrm & "cari"
        ' Val turns the Tag into a number, and a missing or non-numeric Tag becomes 0, so the
        ' query then returns no customer row.
        strsql = strsql & " WHERE a_id = " & Val(A_CARIKOD.Tag) & ""
        DTABLO4 = eyaz.eyazdll4.SQL_TABLO(strsql, "T", True, True, True)
        ' The labels hold the fallback address that is copied into grid rows further down.
        Label5.Text = NULA(DTABLO4, 0, "a_fadres1")
        Label6.Text = NULA(DTABLO4, 0, "a_fadres2")
        Label7.Text = NULA(DTABLO4, 0, "a_fadres3")
        '##################################################################################################################


        '###########################################################################
        '>>>>>>>>  İZGARA ÖZELLİĞİ YÜKLE  <<<<<<<<<<<<<<<<<<
        '###########################################################################
        Dim ltipfont As New Font("Arial", 8, FontStyle.Bold)
        XGrid1.X_Kolon_Ekle("T", 0, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, ltipfont)
        XGrid1.X_Kolon_Ekle("T", 1, "Evrak Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, ltipfont)
        XGrid1.X_Kolon_Ekle("T", 2, "İşlem No", "a_kod", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, ltipfont)
        XGrid1.X_Kolon_Ekle("T", 3, "Belge No", "a_bno", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, ltipfont)
        ' This pattern forces at least two decimals, so 1234.5 shows as 1,234.50 under an en-US
        ' culture, while extra decimals are kept up to eight places.
        XGrid1.X_Kolon_Ekle("T", 4, "Tutar", "a_tuttop", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, ltipfont)
        XGrid1.X_Kolon_Ekle("T", 5, "Adres Adı", "a_adresad", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, ltipfont)
        XGrid1.X_Kolon_Ekle("T", 6, "Adres Satır 1", "a_adres1", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, ltipfont)
        XGrid1.X_Kolon_Ekle("T", 7, "Adres Satır 2", "a_adres2", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, ltipfont)
        XGrid1.X_Kolon_Ekle("T", 8, "Adres Satır 3", "a_adres3", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, ltipfont)
        XGrid1.X_Kolon_Ekle("T", 9, "Evrak Türü", "a_tur", 0, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, ltipfont)
        XGrid1.X_Kolon_Ekle("T", 10, "Evrak Id", "a_id", 0, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, ltipfont)

        ' Runs after all columns are added, so the column set is in place before the saved layout
        ' is applied.
        XGrid1.X_Tasarim_Yukle()

        '##########################################################################
        'İZGARAYA VERİLERİ SQL DAN OKU VE AKTAR
        '##########################################################################
        strsql = ""
        strsql = "SELECT "
        strsql = strsql & " MAS.a_tarih, "
        strsql = strsql & " MAXID.a_adi, "
        strsql = strsql & " MAS.a_kod, "
        strsql = strsql & " MAS.a_bno, "
        strsql = strsql & " MAS.a_tuttop, "
        strsql = strsql & " ADR.a_adi AS a_adresad, "
        strsql = strsql & " ADR.a_adres1, "
        strsql = strsql & " ADR.a_adres2, "
        strsql = strsql & " ADR.a_adres3, "
        strsql = strsql & " DET.a_tur, "
        strsql = strsql & " DET.a_id "
        strsql = strsql & " FROM "
        ' Detail lines are joined to their document header on both type and id, so a document's id
        ' alone does not identify it.
        strsql = strsql & " " & KUL.tper & "stkhdet AS DET INNER JOIN"
        strsql = strsql & " " & KUL.tper & "stkhmas AS MAS ON DET.a_tur = MAS.a_tur AND DET.a_id = MAS.a_id INNER JOIN"
        strsql = strsql & " " & KUL.tper & "maxid AS MAXID ON DET.a_tur = MAXID.a_id LEFT OUTER JOIN"
        ' The LEFT OUTER JOIN keeps documents that have no matching customer address row, with
        ' null address columns that the loop below fills.
        strsql = strsql & " " & KUL.tfrm & "cari_adres AS ADR ON MAS.a_cari_id = ADR.a_id AND MAS.a_adresid = ADR.a_sira"
        ' Selects documents of any type other than the invoice type whose detail lines point to
        ' this invoice's type and id.
        strsql = strsql & " WHERE (DET.a_tur <> " & Val(FTUR.Tag) & ") AND (DET.a_fattur = " & Val(FTUR.Tag) & ") AND (DET.a_fatid = " & Val(A_ISLEMNO.Tag) & ")"
        ' Grouping folds the many detail lines of one document into a single grid row.
        strsql = strsql & " GROUP BY DET.a_tur, DET.a_id, MAS.a_kod, MAS.a_bno, MAS.a_tarih, MAS.a_tuttop, MAXID.a_adi, ADR.a_adi, ADR.a_adres1, ADR.a_adres2, ADR.a_adres3"
        dtableb = eyaz.eyazdll4.SQL_TABLO(strsql, "TABLO", True, True, True)
        For i = 0 To dtableb.Rows.Count - 1
            ' Rows with an empty address name had no address match, so they get the label "Geçerli
            ' Adresi" and the customer's current address from the labels.
            If NULA(dtableb, i, "a_adresad") = "" Then
                dtableb.Rows(i)("a_adresad") = "Geçerli Adresi"
                dtableb.Rows(i)("a_adres1") = Label5.Text
                dtableb.Rows(i)("a_adres2") = Label6.Text
                dtableb.Rows(i)("a_adres3") = Label7.Text
            End If
        Next

        ' Binding after the loop means the grid shows the filled-in addresses.
        XGrid1.DataSource = dtableb
        ' Applies the interface language to the form's texts once the controls and grid are ready.
        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Disposing the form closes it.
        Me.Dispose()
    End Sub
End Class
