' Lists records from sorgu1 that did or did not have stock movements of type 10 or 11 in a date
' range, narrowed by branch and warehouse, shows them in DG1 and queues SMS rows for them. The
' load handler fills the filter controls, and Button2 builds the SQL from them and binds the
' result to DG1. Button3 reads back whatever DG1 is bound to, so it relies on Button2 having run
' first.
Imports eyaz

Public Class rapor_fat_ab_ek1

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        Me.Dispose()
    End Sub

    Private Sub rapor_fat_ab_ek1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both dates start at the same value, so the default range covers a single day.
        Ttextbox1.TextBox1.Text = TTAR.TARIH
        Ttextbox2.TextBox1.Text = TTAR.TARIH

        HL_LISTE2.T_BASLIK.Text = Sozlukde_Bul("Depo Kodu", L_LISAN)
        HL_LISTE2.T_BASLIK.Tag = "AMBAR_Y"
        HL_LISTE2.T_ENT_GIT = Button2

        ComboBox3.Items.Clear()
        ' Button2 compares these exact texts to pick its query, so renaming an item means changing
        ' those comparisons too.
        ComboBox3.Items.Add("Depodan Alışveriş Yapmayanlar")
        ComboBox3.Items.Add("Depodan Alışveriş Yapanlar")
        ComboBox3.SelectedIndex = 0

        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(XL_Tumu)
        ' The first two characters of each item, trimmed, become the SQL operator in the HAVING
        ' clause, so the operator must stay at the start of the text.
        ComboBox1.Items.Add("=  Eşit")
        ComboBox1.Items.Add(">  Büyük")
        ComboBox1.Items.Add("<  Küçük")
        ComboBox1.Items.Add(">= Büyük Eşit")
        ComboBox1.Items.Add("<= Küçük Eşit")
        ComboBox1.SelectedIndex = 0
        CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)
        Me.Location = New Point(0, 0)
        'Lisan Yükle
        Lisan_Yukle("T-SET", Me)
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim xsay As Integer = 0
        Dim xadi As String = ""
        Dim xgsm As String = ""
        Dim xkod As String = ""
        Dim sorgu As String = ""
        Dim tablo As New DataTable
        tablo = DG1.DataSource
        ' Each grid row is checked on its own, and rows with an empty code, name or GSM number are
        ' skipped without a message.
        For xsay = 0 To Val(tablo.Rows.Count) - 1
            xkod = NULA(tablo, xsay, "a_kod")
            xadi = NULA(tablo, xsay, "a_adi")
            ' The GSM number is looked up in the cari table by code, not read from the grid.
            xgsm = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_fgsm", xkod)
            If xkod <> "" And xadi <> "" And xgsm <> "" Then
                'Mesajları oluştur
                sorgu = ""
                sorgu = "INSERT INTO tbl_smsgon"
                sorgu = sorgu & " (a_kulid, a_kod, a_adi, a_gsm)"
                ' Single quotes are doubled so the values stay inside their N'' string literals.
                sorgu = sorgu & " VALUES (" & KUL.KOD & ", N'" & Replace(xkod, "'", "''") & "', N'" & Replace(xadi, "'", "''") & "', N'" & Replace(xgsm, "'", "''") & "')"
                SQL_KOS(sorgu)
            End If
        Next
        'Hepsi Oluştu
        SORU("Dikkat!!!", "Mesajlar Oluşturuldu!!SMS Modülünden gönderebilirsiniz.", "T")
    End Sub
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Dim sorgu As String = ""
        Dim Gecici As New DataTable
        Dim RAP As New RAPOR_YARAT
        If ComboBox3.Text = "Depodan Alışveriş Yapmayanlar" Then
            sorgu = ""
            'Geçici sorgu yaratılıyor.
            sorgu = ""
            ' The WHERE on stkhmas drops the rows the LEFT JOIN left unmatched, so this view holds
            ' only records with at least one matching movement. That is why a second query is
            ' needed to find the rest.
            sorgu = "CREATE VIEW dbo.sorgu2"
            sorgu = sorgu & " AS"
            sorgu = sorgu & " SELECT TOP 100 PERCENT sorgu1.a_id, sorgu1.a_kod, sorgu1.a_adi, COUNT(" & KUL.tper & "stkhmas.a_id) AS adet"
            sorgu = sorgu & " FROM sorgu1 LEFT OUTER JOIN"
            sorgu = sorgu & " " & KUL.tper & "stkhmas ON sorgu1.a_id = " & KUL.tper & "stkhmas.a_cari_id"
            sorgu = sorgu & " WHERE "
            sorgu = sorgu & " (" & KUL.tper & "stkhmas.a_tur = 10 OR " & KUL.tper & "stkhmas.a_tur = 11) "
            ' With branches selected, movements from those branches or with no branch count. With
            ' none selected, only movements with no branch count.
            If CbM_Sube.X_Secilenler("ID") <> "" Then
                sorgu = sorgu & " AND (" & KUL.tper & "stkhmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhmas.a_sube_id IS NULL )"
            Else
                sorgu = sorgu & " AND (" & KUL.tper & "stkhmas.a_sube_id IS NULL)"
            End If

            ' The warehouse filter is added only when the lookup's Tag gives a nonzero id.
            If Val(HL_LISTE2.T_Kod.Tag) <> 0 Then
                sorgu = sorgu & " AND (" & KUL.tper & "stkhmas.a_ambar_id = " & Val(HL_LISTE2.T_Kod.Tag) & ")"
            End If
            ' BETWEEN includes both end dates.
            sorgu = sorgu & " AND (" & KUL.tper & "stkhmas.a_tarih Between N'" & Ttextbox1.TarihUk & "' and N'" & Ttextbox2.TarihUk & "')"
            sorgu = sorgu & " GROUP BY sorgu1.a_id, sorgu1.a_kod, sorgu1.a_adi"
            RAP.OLUSTUR(sorgu, "sorgu2")
            'GEçici Sorgulanıyor
            sorgu = ""
            sorgu = "SELECT dbo.sorgu1.a_id, dbo.sorgu1.a_kod, dbo.sorgu1.a_adi, dbo.sorgu2.adet"
            sorgu = sorgu & " FROM dbo.sorgu1 LEFT OUTER JOIN"
            sorgu = sorgu & " dbo.sorgu2 ON dbo.sorgu1.a_id = dbo.sorgu2.a_id"
            ' The records left are those missing from sorgu2. For example, if sorgu1 holds ids 1,
            ' 2 and 3 and only id 2 has movements, ids 1 and 3 are listed.
            sorgu = sorgu & " WHERE(dbo.sorgu2.adet Is NULL)"
            Gecici = SQL_TABLO(sorgu, "T", False, False, False)
            DG1.DataSource = Gecici
            Label9.Text = Gecici.Rows.Count
        End If
        If ComboBox3.Text = "Depodan Alışveriş Yapanlar" Then
            sorgu = ""
            ' Here the grouped counts are what is wanted, so one query is enough and no view is
            ' created.
            sorgu = "SELECT sorgu1.a_id, sorgu1.a_kod, sorgu1.a_adi, COUNT(" & KUL.tper & "stkhmas.a_id) AS adet"
            sorgu = sorgu & " FROM sorgu1 LEFT OUTER JOIN"
            sorgu = sorgu & " " & KUL.tper & "stkhmas ON sorgu1.a_id = " & KUL.tper & "stkhmas.a_cari_id"
            sorgu = sorgu & " WHERE "
            sorgu = sorgu & " (" & KUL.tper & "stkhmas.a_tur = 10 OR " & KUL.tper & "stkhmas.a_tur = 11) "
            If CbM_Sube.X_Secilenler("ID") <> "" Then
                sorgu = sorgu & " AND (" & KUL.tper & "stkhmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhmas.a_sube_id IS NULL )"
            Else
                sorgu = sorgu & " AND (" & KUL.tper & "stkhmas.a_sube_id IS NULL)"
            End If

            If Val(HL_LISTE2.T_Kod.Tag) <> 0 Then
                sorgu = sorgu & " AND (" & KUL.tper & "stkhmas.a_ambar_id = " & Val(HL_LISTE2.T_Kod.Tag) & ")"
            End If

            sorgu = sorgu & " AND (" & KUL.tper & "stkhmas.a_tarih Between N'" & Ttextbox1.TarihUk & "' And N'" & Ttextbox2.TarihUk & "')"
            sorgu = sorgu & " GROUP BY sorgu1.a_id, sorgu1.a_kod, sorgu1.a_adi"
            If ComboBox1.Text <> XL_Tumu Then
                ' For example, ">= Büyük Eşit" with 3 typed in Tsayi1 gives HAVING (COUNT(...) >=
                ' 3). Val turns a non-numeric entry into 0.
                sorgu = sorgu & " HAVING (COUNT(" & KUL.tper & "stkhmas.a_id) " & Trim(Mid(ComboBox1.Text, 1, 2)) & " " & Val(V_SIL(Tsayi1.TextBox1.Text)) & ")"
            End If
            Gecici = SQL_TABLO(sorgu, "T", False, False, False)
            DG1.DataSource = Gecici
            Label9.Text = Gecici.Rows.Count
        End If
    End Sub
End Class
