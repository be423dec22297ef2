' Moves everything recorded under one depot to another depot across the tables named with the
' KUL.tper and KUL.tfrm prefixes, and also holds two routines that copy rows between catalogs. On
' load, both combo boxes get the same depot list, and each item holds the depot name laid out to a
' fixed width followed by its id; B_YENI_Click parses the ids back out of that text. The move runs
' in a fixed order: confirmation checks, then handling of transfer documents that link the two
' depots, then repointing of every depot column, then an optional run of the A_BAKIM_H form. The
' shared helpers Temizle and Tip_Don let Button1 and Button2 turn a source row into an INSERT
' statement for the target catalog.
Imports eyaz

Public Class Ambar_Nakil
    ''' <summary>
    ''' Dispose closes and releases the form without saving anything.
    ''' </summary>
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Loads every depot ordered by name and gives both combo boxes the identical list, so either
    ''' box can pick any depot. Each item is the name passed through Yasla with width 200, followed
    ''' directly by the id. B_YENI_Click reads the id from character 200 onward, so changing the
    ''' width here means changing it there as well.
    ''' </summary>
    Sub depo_doldur()
        Dim MyTable As New DataTable
        Dim Sorgu As String = ""

        Sorgu = ""
        Sorgu = "SELECT a_id, a_adi"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "ambar"
        Sorgu = Sorgu & " ORDER BY a_adi"
        MyTable = eyaz.SQL_TABLO(Sorgu, "T", False, False, False)

        ' Clearing both boxes first keeps a repeated call from doubling the lists.
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        For i As Long = 0 To MyTable.Rows.Count - 1
            ComboBox1.Items.Add(eyaz.Yasla(eyaz.NULA(MyTable, i, "a_adi"), 200, "SOL") & eyaz.NULN(MyTable, i, "a_id"))
            ComboBox2.Items.Add(eyaz.Yasla(eyaz.NULA(MyTable, i, "a_adi"), 200, "SOL") & eyaz.NULN(MyTable, i, "a_id"))
        Next
    End Sub

    ''' <summary>
    ''' depo_doldur runs before Lisan_Yukle, so the lists already exist when the form's language
    ''' texts are applied.
    ''' </summary>
    Private Sub Ambar_Nakil_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        depo_doldur()
        eyaz.Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>
    ''' Moves everything recorded under the depot chosen in ComboBox1 to the depot chosen in
    ''' ComboBox2. Any early exit added after the FARE(Me, 1) call must also call FARE(Me, 0), as
    ''' the existing exits do.
    ''' </summary>
    Private Sub B_YENI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_YENI.Click
        Dim Sorgu As String = ""
        Dim MyTable As New DataTable
        Dim i As Long = 0
        Dim EskiDepoNo As Long = 0
        Dim YeniDepoNo As Long = 0

        ' CheckBox1 is a required confirmation tick; without it nothing is read or changed.
        If CheckBox1.Checked = False Then
            eyaz.SORU("Bilgi", "Depo nakil işlemimi onaylamanız gerekiyor.", "T")
            ComboBox1.Focus()
            Exit Sub
        End If

        'Depo Kod Bilgisi Alınıyor
        EskiDepoNo = Val(Trim(Mid(ComboBox1.Text, 200, Len(ComboBox1.Text))))
        ' Mid takes the text from character 200 to its end, Trim removes surrounding blanks, and
        ' Val reads the leading number. Val gives 0 when no number is found, for example for an
        ' empty box.
        YeniDepoNo = Val(Trim(Mid(ComboBox2.Text, 200, Len(ComboBox2.Text))))

        ' An unselected target box gives 0, and the run stops here as for the same depot twice.
        If EskiDepoNo = YeniDepoNo OrElse YeniDepoNo = 0 Then
            eyaz.SORU("Uyarı", "Aynı depo üzerinde transfer gerçekleştirilemez.", "T")
            ComboBox1.Focus()
            Exit Sub
        End If

        ' With "HE" the prompt is a yes/no question; only a result equal to XL_Hayir stops the
        ' run, and any other result continues.
        If eyaz.SORU("Uyarı", "Depo nakil işlemi başlatılsın mı ? ", "HE") = eyaz.XL_Hayir Then
            ComboBox1.Focus()
            Exit Sub
        End If

        ' FARE is set to 1 for the long work and reset to 0 on every later exit path, including
        ' the end of the method.
        eyaz.FARE(Me, 1)

        ' With CheckBox2 clear, any a_tur 49 or 50 document between the two depots blocks the
        ' move; with it ticked, those documents are deleted. Both directions are checked:
        ' a_ambar_id new with a_oplan_id old, then the reverse. This runs before the repointing
        ' because afterwards such a row would have both columns equal to the new depot.
        If CheckBox2.Checked = False Then
            'Şayet transfer fişleri arasında iki depo arası arasında hareket varsa 
            Sorgu = ""
            Sorgu = "SELECT a_ambar_id, a_oplan_id"
            Sorgu = Sorgu & " FROM " & KUL.tper & "stkhmas"
            Sorgu = Sorgu & " WHERE (a_tur = 49 or a_tur = 50) AND (a_ambar_id = " & YeniDepoNo & ") AND (a_oplan_id = " & EskiDepoNo & ")"
            MyTable = eyaz.SQL_TABLO(Sorgu, "T", False, False, False)
            If MyTable.Rows.Count <> 0 Then
                eyaz.SORU("Uyarı", "(G/Ç) İki Depo Arası depo transfer fişleri mevcut.", "T")
                ComboBox1.Focus()
                eyaz.FARE(Me, 0)
                Exit Sub
            End If
            Sorgu = ""
            Sorgu = "SELECT a_ambar_id, a_oplan_id"
            Sorgu = Sorgu & " FROM " & KUL.tper & "stkhmas"
            Sorgu = Sorgu & " WHERE (a_tur = 49 or a_tur = 50) AND (a_ambar_id = " & EskiDepoNo & ") AND (a_oplan_id = " & YeniDepoNo & ")"
            MyTable = eyaz.SQL_TABLO(Sorgu, "T", False, False, False)
            If MyTable.Rows.Count <> 0 Then
                eyaz.SORU("Uyarı", "(Ç/G) İki Depo Arası depo transfer fişleri mevcut.", "T")
                ComboBox1.Focus()
                eyaz.FARE(Me, 0)
                Exit Sub
            End If

        Else
            'Şayet transfer fişleri arasında iki depo arası arasında hareket varsa silinsin
            Sorgu = ""
            Sorgu = "SELECT a_tur , a_id , a_ambar_id, a_oplan_id"
            Sorgu = Sorgu & " FROM " & KUL.tper & "stkhmas"
            Sorgu = Sorgu & " WHERE (a_tur = 49 or a_tur = 50) AND (a_ambar_id = " & YeniDepoNo & ") AND (a_oplan_id = " & EskiDepoNo & ")"
            MyTable = eyaz.SQL_TABLO(Sorgu, "T", False, False, False)
            ' For each matching master row, its stkhdet rows are deleted before the stkhmas row
            ' itself. The second DELETE also removes a_tur 50 detail rows that share the same
            ' a_id.
            For i = 0 To MyTable.Rows.Count - 1

                Sorgu = ""
                Sorgu = "DELETE "
                Sorgu = Sorgu & " FROM " & KUL.tper & "stkhdet"
                Sorgu = Sorgu & " WHERE (a_tur = " & eyaz.NULN(MyTable, i, "a_tur") & ") AND (a_id = " & eyaz.NULN(MyTable, i, "a_id") & ")"
                eyaz.SQL_KOS(Sorgu, False)

                Sorgu = ""
                Sorgu = "DELETE "
                Sorgu = Sorgu & " FROM " & KUL.tper & "stkhdet"
                Sorgu = Sorgu & " WHERE (a_tur = 50) AND (a_id = " & eyaz.NULN(MyTable, i, "a_id") & ")"
                eyaz.SQL_KOS(Sorgu, False)

                Sorgu = ""
                Sorgu = "DELETE "
                Sorgu = Sorgu & " FROM " & KUL.tper & "stkhmas"
                Sorgu = Sorgu & " WHERE (a_tur = " & eyaz.NULN(MyTable, i, "a_tur") & ") AND (a_id = " & eyaz.NULN(MyTable, i, "a_id") & ")"
                eyaz.SQL_KOS(Sorgu, False)
            Next
            ' The same deletion is repeated for documents running the other way, from the old
            ' depot to the new one.
            Sorgu = ""
            Sorgu = "SELECT a_tur , a_id , a_ambar_id, a_oplan_id"
            Sorgu = Sorgu & " FROM " & KUL.tper & "stkhmas"
            Sorgu = Sorgu & " WHERE (a_tur = 49 or a_tur = 50) AND (a_ambar_id = " & EskiDepoNo & ") AND (a_oplan_id = " & YeniDepoNo & ")"
            MyTable = eyaz.SQL_TABLO(Sorgu, "T", False, False, False)
            For i = 0 To MyTable.Rows.Count - 1
                Sorgu = ""
                Sorgu = "DELETE "
                Sorgu = Sorgu & " FROM " & KUL.tper & "stkhdet"
                Sorgu = Sorgu & " WHERE (a_tur = " & eyaz.NULN(MyTable, i, "a_tur") & ") AND (a_id = " & eyaz.NULN(MyTable, i, "a_id") & ")"
                eyaz.SQL_KOS(Sorgu, False)

                Sorgu = ""
                Sorgu = "DELETE "
                Sorgu = Sorgu & " FROM " & KUL.tper & "stkhdet"
                Sorgu = Sorgu & " WHERE (a_tur = 50) AND (a_id = " & eyaz.NULN(MyTable, i, "a_id") & ")"
                eyaz.SQL_KOS(Sorgu, False)

                Sorgu = ""
                Sorgu = "DELETE "
                Sorgu = Sorgu & " FROM " & KUL.tper & "stkhmas"
                Sorgu = Sorgu & " WHERE (a_tur = " & eyaz.NULN(MyTable, i, "a_tur") & ") AND (a_id = " & eyaz.NULN(MyTable, i, "a_id") & ")"
                eyaz.SQL_KOS(Sorgu, False)
            Next
        End If

        'Depoyu Kullanan Tüm Tablolardaki Bilgiler Yenilenir
        Sorgu = ""
        ' From here on, each statement rewrites the old depot id to the new one in one table,
        ' running one by one in the order listed. The stsay tables and stoksoru use a_depo_id,
        ' while the user tables use a_depoid.
        Sorgu = "UPDATE " & KUL.tper & "sipdet "
        Sorgu = Sorgu & " SET  a_ambar_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_ambar_id = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tper & "sipmas "
        Sorgu = Sorgu & " SET  a_ambar_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_ambar_id = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tper & "stkcdet "
        Sorgu = Sorgu & " SET  a_ambar_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_ambar_id = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tper & "stkcmas "
        Sorgu = Sorgu & " SET  a_ambar_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_ambar_id = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tper & "stkgdet "
        Sorgu = Sorgu & " SET  a_ambar_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_ambar_id = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tper & "stkgmas "
        Sorgu = Sorgu & " SET  a_ambar_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_ambar_id = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tper & "stkhdet "
        Sorgu = Sorgu & " SET  a_ambar_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_ambar_id = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tper & "stkhmas "
        Sorgu = Sorgu & " SET  a_ambar_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_ambar_id = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        ' Transfer documents also name a depot in a_oplan_id, so transfers between other depots
        ' and the old one are repointed to the new one too. This step only touches rows with a_tur
        ' 49 or 50.
        Sorgu = "UPDATE " & KUL.tper & "stkhmas "
        Sorgu = Sorgu & " SET  a_oplan_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE (a_tur = 49 or a_tur = 50) AND (a_oplan_id = " & EskiDepoNo & ")"
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tper & "stsaydet "
        Sorgu = Sorgu & " SET  a_depo_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_depo_id = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tper & "stsaymas "
        Sorgu = Sorgu & " SET  a_depo_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_depo_id = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tper & "tekdet "
        Sorgu = Sorgu & " SET  a_ambar_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_ambar_id = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tper & "tekmas "
        Sorgu = Sorgu & " SET  a_ambar_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_ambar_id = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tper & "uagacdet "
        Sorgu = Sorgu & " SET  a_ambar_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_ambar_id = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tper & "uagacmas "
        Sorgu = Sorgu & " SET  a_ambar_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_ambar_id = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        ' stokdeg rows of the old depot are deleted rather than repointed, unlike every other
        ' table in this sequence.
        Sorgu = "DELETE "
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "stokdeg"
        Sorgu = Sorgu & " WHERE (a_ambid = " & EskiDepoNo & ")"
        eyaz.SQL_KOS(Sorgu, False)

        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tfrm & "stoksoru "
        Sorgu = Sorgu & " SET  a_depo_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_depo_id = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tfrm & "Teklifmas "
        Sorgu = Sorgu & " SET  a_ambar_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_ambar_id = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        Sorgu = "UPDATE " & KUL.tfrm & "Teklifdet "
        Sorgu = Sorgu & " SET  a_ambar_id = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_ambar_id = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        ' tbl_user and tbl_userfrm carry no KUL prefix. The tbl_userfrm update is limited to the
        ' current company by comparing a_firma with Val(KUL.FIRMA).
        Sorgu = "UPDATE tbl_user "
        Sorgu = Sorgu & " SET  a_depoid = " & YeniDepoNo & ""
        Sorgu = Sorgu & " WHERE a_depoid = " & EskiDepoNo & ""
        eyaz.SQL_KOS(Sorgu, True)

        Sorgu = ""
        Sorgu = "UPDATE tbl_userfrm "
        Sorgu = Sorgu & " SET  a_depoid = " & YeniDepoNo & ""
        Sorgu += " FROM tbl_userfrm"
        Sorgu = Sorgu & " WHERE (a_firma = " & Val(KUL.FIRMA) & ") AND (a_depoid = " & EskiDepoNo & ")"
        eyaz.SQL_KOS(Sorgu, True)

        ' CheckBox3 opens A_BAKIM_H, ticks its CheckBox2, and calls its B_KAYIT_Click directly,
        ' passing this form's sender and e. That routine therefore runs right after Show, with
        ' that option set.
        If CheckBox3.Checked = True Then
            eyaz.SORU("Bilgi", "Stok Depo Toplamları Servisi Başlatılacaktır.", "T")
            Dim dg As New A_BAKIM_H
            dg.Show()
            dg.CheckBox2.Checked = True
            dg.B_KAYIT_Click(sender, e)
        End If

        eyaz.FARE(Me, 0)
    End Sub

#Region "Ortak Kullanılan Fonksiyonlar"
    ''' <summary>
    ''' Holds one column of a row being copied: its column name, the .NET type name of the column,
    ''' and the value as text.
    ''' </summary>
    Public Structure Bilgi_Deger
        Dim S_1Adi As String
        Dim S_2Tip As String
        Dim S_3Veri As String
    End Structure
    ''' <summary>
    ''' Resets all three strings of every element from index 0 to UBound. It is called before each
    ''' copied row so that no values from the previous row remain. For an array declared from zero
    ''' columns, UBound is -1 and the loop does nothing.
    ''' </summary>
    Public Shared Sub Temizle(ByRef Saha() As Bilgi_Deger)
        Dim i As Long = 0
        Dim son As Long = 0

        son = UBound(Saha)

        For i = 0 To son
            Saha(i).S_1Adi = ""
            Saha(i).S_2Tip = ""
            Saha(i).S_3Veri = ""
        Next
    End Sub

    ''' <summary>
    ''' Scans from index 0 and returns the first index whose S_1Adi equals Alan_Adi. A missing name
    ''' also returns 0, so a result of 0 cannot tell a match on the first element from no match.
    ''' </summary>
    Public Shared Function Index_Bul(ByRef Saha() As Bilgi_Deger, ByVal Alan_Adi As String) As Long
        Dim i As Long = 0
        Dim son As Long = 0

        son = UBound(Saha)

        Index_Bul = 0
        For i = 0 To son
            If Saha(i).S_1Adi = Alan_Adi Then
                Index_Bul = i
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Turns a value's text into an SQL literal, chosen by the type name taken from DataType.Name,
    ''' e.g. "Int32" for an Int32 column or "Byte[]" for a byte array. For numeric types an empty
    ''' value becomes "0", so "" in an Int32 column yields 0. Decimal and Double values also pass
    ''' through V_SIL.
    ''' </summary>
    Public Shared Function Tip_Don(ByVal Veri As String, ByVal Tip As String) As String
        Tip_Don = ""
        Select Case Tip
            Case "Boolean"
                If Veri = "" Then Veri = "0"
                Tip_Don = Veri
            Case "Byte"
                If Veri = "" Then Veri = "0"
                Tip_Don = Veri
            Case "Int16"
                If Veri = "" Then Veri = "0"
                Tip_Don = Veri
            Case "Int32"
                If Veri = "" Then Veri = "0"
                Tip_Don = Veri
            Case "Int64"
                If Veri = "" Then Veri = "0"
                Tip_Don = Veri
            Case "Single"
                If Veri = "" Then Veri = "0"
                Tip_Don = Veri
            Case "Decimal"
                If Veri = "" Then Veri = "0"
                Tip_Don = V_SIL(Veri)
            Case "Double"
                If Veri = "" Then Veri = "0"
                Tip_Don = V_SIL(Veri)
            Case "String"
                ' Strings are wrapped in single quotes with inner quotes doubled, so O'Neil
                ' becomes 'O''Neil'.
                Tip_Don = "'" & Replace(Veri, "'", "''") & "'"
            Case "DateTime"
                ' Dates go through TTAR.TR2UK inside quotes; an empty date falls back to
                ' 01.01.1900 converted the same way.
                If Veri <> "" Then
                    Tip_Don = "'" & TTAR.TR2UK(Veri) & "'"

                Else
                    Tip_Don = "'" & TTAR.TR2UK("01.01.1900") & "'"
                End If
            ' Byte[], Object and Guid columns become 0 whatever their value, and any unlisted type
            ' name gives an empty string.
            Case "Byte[]"
                Veri = "0"
                Tip_Don = Veri
            Case "Object"
                Veri = "0"
                Tip_Don = Veri
            Case "Guid"
                Veri = "0"
                Tip_Don = Veri
            Case Else
                Veri = ""
                Tip_Don = Veri
        End Select
    End Function
#End Region

    ''' <summary>
    ''' Hidden and disabled in the designer. Copies stkhmas rows from the KAYNAKDB catalog into the
    ''' eyaz catalog, skipping any whose a_tur and a_id already exist there, so a rerun inserts
    ''' only the rows still missing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim MyTable As New DataTable
        Dim MyData As New DataTable
        Dim Sorgu As String = ""
        Dim Alanlar As String = ""
        Dim Degerler As String = ""
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim L_Eklenen As Integer = 0
        Dim S_BAGLANTI_MSSQL As String = ""
        Dim S_BAGLANTI_MYSQL As String = ""
        Dim S_KAYNAK As String = ""
        Dim S_HEDEF As String = ""


        S_BAGLANTI_MSSQL = "Auto Translate=True;User ID=sa;Tag with column collation when possible=False;Data Source=.;Password=<password>;Initial Catalog=KAYNAKDB;Use Procedure for Prepare=1;Provider='SQLOLEDB.1';Persist Security Info=True;Workstation ID=.;Use Encryption for Data=False;Packet Size=4096"
        S_BAGLANTI_MYSQL = "Auto Translate=True;User ID=sa;Tag with column collation when possible=False;Data Source=.;Password=<password>;Initial Catalog=eyaz;Use Procedure for Prepare=1;Provider='SQLOLEDB.1';Persist Security Info=True;Workstation ID=.;Use Encryption for Data=False;Packet Size=4096"

        S_KAYNAK = KUL.tper & "stkhmas"
        S_HEDEF = KUL.tper & "stkhmas"

        'KAYNAK TABLO OKUNUYOR
        Sorgu = "Select * "
        Sorgu = Sorgu & "  From " & S_KAYNAK

        MyTable = eyaz.SQL_TABLO(S_BAGLANTI_MSSQL, Sorgu, "tablo", False, False, False)

        ' VR is sized once to the source column count and reused for every row.
        Dim VR(MyTable.Columns.Count - 1) As Bilgi_Deger
        For i = 0 To MyTable.Rows.Count - 1
            ' Shows the current index over the last index, so the fourth of ten rows reads "3/9".
            Button1.Text = i & "/" & MyTable.Rows.Count - 1
            ' The key lookup runs on the eyaz connection with the same table name, so it checks
            ' whether the target catalog already has this a_tur and a_id.
            Sorgu = "select a_tur, a_id from " & S_KAYNAK & " where a_tur = " & eyaz.NULN(MyTable, i, "a_tur") & " and a_id = " & eyaz.NULN(MyTable, i, "a_id") & ""
            MyData = eyaz.SQL_TABLO(S_BAGLANTI_MYSQL, Sorgu, "tablo", False, False, False)
            'HEDEF TABLODA OLMAYAN KAYITLAR SEÇİLİYOR
            If MyData.Rows.Count = 0 Then
                'KAYNAK TABLO
                Call Temizle(VR)
                ' An empty Alanlar marks the first column, so the list gets no leading comma.
                Alanlar = "" : Degerler = ""
                For j = 0 To MyTable.Columns.Count - 1
                    VR(j).S_1Adi = MyTable.Columns.Item(j).ColumnName
                    VR(j).S_2Tip = MyTable.Columns.Item(j).DataType.Name
                    VR(j).S_3Veri = eyaz.NULA(MyTable, i, MyTable.Columns.Item(j).ColumnName)
                Next
                For j = 0 To MyTable.Columns.Count - 1
                    If Alanlar = "" Then
                        Alanlar = VR(j).S_1Adi
                        Degerler = Tip_Don(VR(j).S_3Veri, VR(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & VR(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(VR(j).S_3Veri, VR(j).S_2Tip)
                    End If
                Next

                'HEDEFE AKTAL
                Sorgu = ""
                Sorgu = "INSERT INTO " & S_HEDEF & " ( "
                Sorgu = Sorgu & " " & Alanlar
                Sorgu = Sorgu & " )"
                Sorgu = Sorgu & " Values ( "
                Sorgu = Sorgu & " " & Degerler
                Sorgu = Sorgu & " )"
                ' L_Eklenen counts only the inserts for which SQL_KOS returns True.
                If eyaz.SQL_KOS(S_BAGLANTI_MYSQL, Sorgu, False) = True Then L_Eklenen = L_Eklenen + 1
            End If
        Next
        ' After the For loop, i equals Rows.Count, so ten source rows show as "Kayıt : 10"; an
        ' empty source shows 0.
        MsgBox("Kayıt : " & i & " Eklenen : " & L_Eklenen)
    End Sub

    ''' <summary>
    ''' Works like Button1 but copies stkhdet, using the four columns a_gc, a_tur, a_id and a_sira
    ''' as the key for the existence check.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim MyTable As New DataTable
        Dim MyData As New DataTable
        Dim Sorgu As String = ""
        Dim Alanlar As String = ""
        Dim Degerler As String = ""
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim L_Eklenen As Integer = 0
        Dim S_BAGLANTI_MSSQL As String = ""
        Dim S_BAGLANTI_MYSQL As String = ""
        Dim S_KAYNAK As String = ""
        Dim S_HEDEF As String = ""


        S_BAGLANTI_MSSQL = "Auto Translate=True;User ID=sa;Tag with column collation when possible=False;Data Source=.;Password=<password>;Initial Catalog=KAYNAKDB;Use Procedure for Prepare=1;Provider='SQLOLEDB.1';Persist Security Info=True;Workstation ID=.;Use Encryption for Data=False;Packet Size=4096"
        S_BAGLANTI_MYSQL = "Auto Translate=True;User ID=sa;Tag with column collation when possible=False;Data Source=.;Password=<password>;Initial Catalog=eyaz;Use Procedure for Prepare=1;Provider='SQLOLEDB.1';Persist Security Info=True;Workstation ID=.;Use Encryption for Data=False;Packet Size=4096"

        S_KAYNAK = KUL.tper & "stkhdet"
        S_HEDEF = KUL.tper & "stkhdet"

        'KAYNAK TABLO OKUNUYOR
        Sorgu = "Select * "
        Sorgu = Sorgu & "  From " & S_KAYNAK

        MyTable = eyaz.SQL_TABLO(S_BAGLANTI_MSSQL, Sorgu, "tablo", False, False, False)

        Dim VR(MyTable.Columns.Count - 1) As Bilgi_Deger
        For i = 0 To MyTable.Rows.Count - 1
            Button2.Text = i & "/" & MyTable.Rows.Count - 1
            ' a_gc is compared as an N'' Unicode literal with inner quotes doubled, while the
            ' other three key columns are compared as numbers.
            Sorgu = "select a_gc, a_tur, a_id, a_sira from " & S_KAYNAK & " where a_gc = N'" & Replace(eyaz.NULA(MyTable, i, "a_gc"), "'", "''") & "' and a_tur = " & eyaz.NULN(MyTable, i, "a_tur") & " and a_id = " & eyaz.NULN(MyTable, i, "a_id") & " and a_sira = " & eyaz.NULN(MyTable, i, "a_sira") & ""
            MyData = eyaz.SQL_TABLO(S_BAGLANTI_MYSQL, Sorgu, "tablo", False, False, False)
            'HEDEF TABLODA OLMAYAN KAYITLAR SEÇİLİYOR
            If MyData.Rows.Count = 0 Then
                'KAYNAK TABLO
                Call Temizle(VR)
                Alanlar = "" : Degerler = ""
                For j = 0 To MyTable.Columns.Count - 1
                    VR(j).S_1Adi = MyTable.Columns.Item(j).ColumnName
                    VR(j).S_2Tip = MyTable.Columns.Item(j).DataType.Name
                    VR(j).S_3Veri = eyaz.NULA(MyTable, i, MyTable.Columns.Item(j).ColumnName)
                Next
                For j = 0 To MyTable.Columns.Count - 1
                    If Alanlar = "" Then
                        Alanlar = VR(j).S_1Adi
                        Degerler = Tip_Don(VR(j).S_3Veri, VR(j).S_2Tip)
                    Else
                        Alanlar = Alanlar & ", " & VR(j).S_1Adi
                        Degerler = Degerler & ", " & Tip_Don(VR(j).S_3Veri, VR(j).S_2Tip)
                    End If
                Next

                'HEDEFE AKTAL
                Sorgu = ""
                Sorgu = "INSERT INTO " & S_HEDEF & " ( "
                Sorgu = Sorgu & " " & Alanlar
                Sorgu = Sorgu & " )"
                Sorgu = Sorgu & " Values ( "
                Sorgu = Sorgu & " " & Degerler
                Sorgu = Sorgu & " )"
                If eyaz.SQL_KOS(S_BAGLANTI_MYSQL, Sorgu, False) = True Then L_Eklenen = L_Eklenen + 1
            End If
        Next
        MsgBox("Kayıt : " & i & " Eklenen : " & L_Eklenen)
    End Sub
End Class
