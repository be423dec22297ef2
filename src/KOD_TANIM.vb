' Edits one row of a code table through a form whose extra inputs are built at load time from
' Alanlar, so TABLO, BASLIK, ARAMA, ID_VAR, ID_KIMLIK, Alanlar and Sabitler must be set before the
' form loads. Enter in the code box, or a pick from the A_YARDIM list, runs B_BUL, which fills the
' boxes and records Kayit_ID and Eski_Kod. It also sets KKON to the old-record text. Saving reads
' KKON to choose UPDATE or INSERT, and save, delete and new all end in Temizle, which returns the
' form to the new-record state.
Imports eyaz.eyazdll4

''' <summary>
''' A card kept by its code (a_kod) and name (a_adi), with the further fields (Alanlar) that its
''' table holds: typing a code finds the card (Ara opens the A_YARDIM list), Kaydet adds it or
''' saves the changes, Sil deletes it. The branch, seller, author, cost centre and VAT card
''' definitions of the main menu are such cards.
''' </summary>
Public Class KOD_TANIM
    Protected TABLO As String = ""
    Protected BASLIK As String = ""
    ''' <summary>The A_YARDIM key that lists the cards.</summary>
    Protected ARAMA As String = ""
    ''' <summary>False for a table without a_id: the code is then the key.</summary>
    Protected ID_VAR As Boolean = True
    ''' <summary>True when the database numbers a_id itself (an identity column).</summary>
    Protected ID_KIMLIK As Boolean = False
    ''' <summary>Further fields: column, caption and "T" (text) or "N" (number).</summary>
    Protected Alanlar As New List(Of String())
    ''' <summary>Values a new card gets in columns that the window does not show.</summary>
    Protected Sabitler As New Dictionary(Of String, Object)

    Private Kutular As New List(Of TextBox)
    ''' <summary>
    ''' a_id of the loaded row; stays 0 for a new card or when ID_VAR is False, since the code is
    ''' then the key.
    ''' </summary>
    Private Kayit_ID As Long = 0
    ''' <summary>
    ''' Code as loaded: excludes the row itself from the duplicate check and locates it for update
    ''' or delete when there is no a_id.
    ''' </summary>
    Private Eski_Kod As String = ""

    Private Sub KOD_TANIM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = " " & BASLIK
        Label4.Text = BASLIK
        B_ARA.Visible = ARAMA <> ""
        ' Each field takes a 30-pixel row below the fixed ones: for the third field (I = 2) the
        ' label sits at y = 160 and the box at y = 157, with tab index 5.
        For I As Integer = 0 To Alanlar.Count - 1
            Dim L As New Label With {.ForeColor = Color.Black, .Location = New Point(4, 100 + I * 30), .Size = New Size(120, 20), .Text = Alanlar(I)(1)}
            Dim T As New TextBox With {.Location = New Point(130, 97 + I * 30), .Size = New Size(304, 23), .MaxLength = 255, .TabIndex = 3 + I}
            Panel2.Controls.Add(L)
            Panel2.Controls.Add(T)
            Kutular.Add(T)
        Next
        ' Grows the window by the same 30 pixels per field so every generated row stays visible.
        Me.ClientSize = New Size(Me.ClientSize.Width, Me.ClientSize.Height + Alanlar.Count * 30)
        Temizle()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Temizle()
        Kayit_ID = 0 : Eski_Kod = ""
        TextBox1.Text = "" : TextBox2.Text = ""
        For Each T As TextBox In Kutular
            T.Text = ""
        Next
        ' KKON's text is the record state that saving and deleting test, so it must be reset
        ' together with the id and old code.
        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
    End Sub

    ''' <summary>Shows the card with the code in TextBox1, or starts a new one with that code.</summary>
    Public Sub B_BUL()
        Dim Kod As String = Trim(TextBox1.Text)
        Dim DT As DataTable
        ' An empty code does nothing, leaving the current card on screen.
        If Kod = "" Then Exit Sub
        Try
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & TABLO & " WHERE a_kod = @KOD", "@KOD", Kod)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        ' No match keeps the typed code in a cleared form, so the next save inserts a card under
        ' that code.
        If DT.Rows.Count = 0 Then
            Temizle()
            TextBox1.Text = Kod
        Else
            Kayit_ID = If(ID_VAR, CLng(NULN(DT, 0, "a_id")), 0)
            Eski_Kod = Kod
            TextBox2.Text = Trim(NULA(DT, 0, "a_adi"))
            For I As Integer = 0 To Alanlar.Count - 1
                ' Fields are read by the column names in Alanlar and shown as trimmed text,
                ' numbers included.
                Kutular(I).Text = Trim(NULA(DT, 0, Alanlar(I)(0)))
            Next
            KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red
        End If
        TextBox2.Focus()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter is marked handled so the key does nothing else, and the lookup runs instead.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            B_BUL()
        End If
    End Sub

    Private Sub B_ARA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ARA.Click
        Dim FRM As New A_YARDIM
        FRM.YUKLE(ARAMA)
        FRM.ShowDialog()
        ' An empty KOD means the list was closed without a choice, so the form is left unchanged.
        If FRM.KOD <> "" Then
            TextBox1.Text = FRM.KOD
            B_BUL()
        End If
        FRM.Dispose()
    End Sub

    Private Function Deger(ByVal I As Integer) As Object
        ' Commas become dots before Val, so "12,5" saves as 12.5; Val reads only leading numeric
        ' text, so "abc" saves as 0.
        If Alanlar(I)(2) = "N" Then Return Val(Replace(Kutular(I).Text, ",", "."))
        Return Trim(Kutular(I).Text)
    End Function

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim Kod As String = Trim(TextBox1.Text)
        Dim Prm As New List(Of Object) From {"@KOD", Kod, "@ADI", Trim(TextBox2.Text)}
        Dim SQL As String
        Dim Cift As Object
        If Kod = "" Then SORU("Uyarı", "Kod hanesini boş bırakamazssınız.", "T") : TextBox1.Focus() : Exit Sub
        If Trim(TextBox2.Text) = "" Then SORU("Uyarı", "isim hanesini boş bırakamazssınız.", "T") : TextBox2.Focus() : Exit Sub
        Try
            ' For a new card Eski_Kod is "", so any row with this code counts; for a loaded card
            ' its own code is excluded, letting the name change without a false duplicate.
            Cift = Global.SqlServer.Veritabani.Deger(B_SQL, "SELECT COUNT(*) FROM " & TABLO & " WHERE a_kod = @KOD AND a_kod <> @ESKI", "@KOD", Kod, "@ESKI", Eski_Kod)
            If CLng(Cift) > 0 Then SORU("Uyarı", "Kod tekrarı ", "T") : Exit Sub
            For I As Integer = 0 To Alanlar.Count - 1
                ' Prm is a flat name/value list; field values get @A0, @A1 and so on in Alanlar
                ' order.
                Prm.Add("@A" & I) : Prm.Add(Deger(I))
            Next
            If KKON.Text = X_ESKI_KAYIT Then
                SQL = "UPDATE " & TABLO & " SET a_kod = @KOD, a_adi = @ADI"
                For I As Integer = 0 To Alanlar.Count - 1
                    SQL &= ", " & Alanlar(I)(0) & " = @A" & I
                Next
                If ID_VAR Then
                    SQL &= " WHERE a_id = @ID" : Prm.Add("@ID") : Prm.Add(Kayit_ID)
                Else
                    SQL &= " WHERE a_kod = @ESKI" : Prm.Add("@ESKI") : Prm.Add(Eski_Kod)
                End If
            Else
                ' With a_id that is not an identity, the new id is MAX(a_id) + 1 over the table:
                ' ids 1, 4, 7 give 8, and an empty table gives COALESCE(NULL, 0) + 1 = 1.
                Dim Yeni_ID As Boolean = ID_VAR And Not ID_KIMLIK
                Dim Kolon As String = If(Yeni_ID, "a_id, ", "") & "a_kod, a_adi"
                Dim Deg As String = If(Yeni_ID, "COALESCE(MAX(a_id), 0) + 1, ", "") & "@KOD, @ADI"
                For I As Integer = 0 To Alanlar.Count - 1
                    Kolon &= ", " & Alanlar(I)(0) : Deg &= ", @A" & I
                Next
                Dim S As Integer = 0
                ' Sabitler are written only on insert; an update leaves those columns as they are.
                For Each K As KeyValuePair(Of String, Object) In Sabitler
                    Kolon &= ", " & K.Key : Deg &= ", @S" & S
                    Prm.Add("@S" & S) : Prm.Add(K.Value) : S += 1
                Next
                ' With one field this reads INSERT INTO t (a_id, a_kod, a_adi, c) SELECT
                ' COALESCE(MAX(a_id), 0) + 1, @KOD, @ADI, @A0 FROM t; the aggregate yields one row
                ' even when t is empty.
                SQL = "INSERT INTO " & TABLO & " (" & Kolon & ") SELECT " & Deg & If(Yeni_ID, " FROM " & TABLO, "")
            End If
            Global.SqlServer.Veritabani.Calistir(B_SQL, SQL, Prm.ToArray)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        ' Reached only on success; after an error the entries stay on screen for another try.
        Temizle()
        TextBox1.Focus()
    End Sub

    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        ' Only a card loaded by B_BUL can be deleted.
        If KKON.Text <> X_ESKI_KAYIT Then SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T") : Exit Sub
        If genel.Kayit_Silebilirmi(Me) = False Then TextBox1.Focus() : Exit Sub
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then Exit Sub
        Try
            If ID_VAR Then
                Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & TABLO & " WHERE a_id = @ID", "@ID", Kayit_ID)
            Else
                Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & TABLO & " WHERE a_kod = @KOD", "@KOD", Eski_Kod)
            End If
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        ' Runs even when the delete failed, after the error message.
        Temizle()
        TextBox1.Focus()
    End Sub

    Private Sub B_YENI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_YENI.Click
        Temizle()
        TextBox1.Focus()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub

    ''' <summary>The main menu counted the window as open (U_YONET.EKLE) under its title.</summary>
    Private Sub KOD_TANIM_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Only windows opened inside the main MDI window were counted, so only they are removed.
        If Me.MdiParent IsNot Nothing Then U_YONET.CIKART(BASLIK)
    End Sub
End Class
