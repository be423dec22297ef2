' Lets the user pick a tbl_mahalle row for one cari record and store its id on that record.
' ComboBox5, ComboBox2, ComboBox6 and ComboBox1 act as filters: changing an upper one reloads the
' lists below it, and every change ends in goster, which rebinds ComboBox3 to the matching
' tbl_mahalle rows. The caller sets Car_Id, and optionally Mah_Id to preselect a row, before the
' form loads. Saving writes the selected id and hides the form. A separate button imports rows
' from XML files into tbl_ULKE, tbl_il and tbl_ilce.
Imports eyaz.eyazdll4

Public Class CARI_ADRES2
    ''' <summary>
    ''' Id to preselect on load, where zero means none; on save it is overwritten with the chosen
    ''' id.
    ''' </summary>
    Public Mah_Id As Long = 0
    ''' <summary>
    ''' Row a_id of the cari table that the save updates.
    ''' </summary>
    Public Car_Id As Long = 0

    ''' <summary>
    ''' Rebinds ComboBox3 to the tbl_mahalle rows that match all four filter selections, sorted by
    ''' a_adi. Val turns each SelectedValue into a number, so a non-numeric value becomes 0 and
    ''' matches only rows whose column holds 0.
    ''' </summary>
    Sub goster()
        Dim sorgu As String = ""
        Dim tablo As New DataTable

        sorgu = ""
        sorgu = "SELECT a_id, a_adi, a_sira"
        sorgu = sorgu & " FROM tbl_mahalle"
        sorgu = sorgu & " WHERE (tbl_mahalle.a_ulkeid = " & Val(ComboBox5.SelectedValue) & ") AND (tbl_mahalle.a_ilid = " & Val(ComboBox2.SelectedValue) & ") AND (tbl_mahalle.a_ilceid = " & Val(ComboBox6.SelectedValue) & ") "
        sorgu = sorgu & " AND (tbl_mahalle.a_subeid = " & Val(ComboBox1.SelectedValue) & ")"
        sorgu = sorgu & " ORDER BY tbl_mahalle.a_adi"
        tablo = SQL_TABLO(sorgu, "T", False, False, False)

        ' ValueMember and DisplayMember are set before DataSource, so the binding already knows
        ' its columns when the table is attached.
        ComboBox3.ValueMember = "a_id"
        ComboBox3.DisplayMember = "a_adi"
        ComboBox3.DataSource = tablo

    End Sub

    Private Sub CARI_ADRES2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim sorgu As String = ""
        Dim tablo As New DataTable

        ' The lists are filled from the top down because each load reads the selection of the list
        ' above it. For example, ComboBox2 is filtered by ComboBox5's current value.
        ULKE_YUKLE(ComboBox5)
        IL_YUKLE(ComboBox2, CInt(Val(ComboBox5.SelectedValue)))
        ILCE_YUKLE(ComboBox6, CInt(Val(ComboBox2.SelectedValue)))
        SUBE_YUKLE(ComboBox1)

        goster()

        ' Each SelectedValue assignment raises that box's SelectedIndexChanged, which reloads the
        ' lists below it and reruns goster. The values are therefore applied from the top down,
        ' with ComboBox3 last, because a selection made there earlier would be lost when its list
        ' is rebound. An assignment that throws is discarded, so the remaining ones still run.
        If Mah_Id <> 0 Then
            sorgu = "SELECT a_id, a_adi, a_sira, a_ulkeid, a_ilid, a_ilceid, a_subeid"
            sorgu = sorgu & " FROM tbl_mahalle"
            sorgu = sorgu & " WHERE(a_id = " & Mah_Id & ")"
            tablo = SQL_TABLO(sorgu, "T", False, False, False)

            Try
                ComboBox5.SelectedValue = NULN(tablo, 0, "a_ulkeid")
            Catch ex As Exception
            End Try
            Try
                ComboBox2.SelectedValue = NULN(tablo, 0, "a_ilid")
            Catch ex As Exception
            End Try
            Try
                ComboBox6.SelectedValue = NULN(tablo, 0, "a_ilceid")
            Catch ex As Exception
            End Try
            Try
                ComboBox1.SelectedValue = NULN(tablo, 0, "a_subeid")
            Catch ex As Exception
            End Try
            Try
                ComboBox3.SelectedValue = NULN(tablo, 0, "a_id")
            Catch ex As Exception
            End Try
        Else
            ' With no id to preselect, ComboBox5 and ComboBox2 are set by text from Parametre
            ' values instead.
            Try
                ComboBox5.Text = Parametre(-1, "052")
            Catch ex As Exception
            End Try
            Try
                ComboBox2.Text = Parametre(-1, "056")
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        ' Hides the form without closing it, so the instance and its fields stay readable by the
        ' caller.
        Me.Visible = False

    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim sorgu As String = ""

        ' The chosen tbl_mahalle id is kept in Mah_Id as well as written to the cari row.
        Mah_Id = CLng(Val(ComboBox3.SelectedValue))

        sorgu = ""
        sorgu = "UPDATE " & KUL.tfrm & "cari"
        sorgu = sorgu & " SET "
        sorgu = sorgu & " a_mahid = " & Mah_Id & ""
        sorgu = sorgu & " WHERE a_id = " & Car_Id & " "
        SQL_KOS(sorgu, False)

        Me.Visible = False


    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        IL_YUKLE(ComboBox2, CInt(Val(ComboBox5.SelectedValue)))
        ILCE_YUKLE(ComboBox6, CInt(Val(ComboBox2.SelectedValue)))
        goster()

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ILCE_YUKLE(ComboBox6, CInt(Val(ComboBox2.SelectedValue)))
        goster()

    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        goster()

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        goster()

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim newform As New ulkeil


        newform.ShowDialog()

    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim newform As New mahalle


        newform.ShowDialog()


    End Sub

    ''' <summary>
    ''' Imports three XML files, each read against its .xsd schema from the working directory, and
    ''' inserts one row per record. Each file has its own Try, so an error stops only that file's
    ''' loop; rows already inserted stay, and the next file is still tried. a_sira is the 1-based
    ''' row position, so the first record gets 1.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Dim sorgu As String = ""
        Dim tablo As New DataTable
        Dim i As Integer = 0

        Try
            tablo = New DataTable("a_ulke")
            tablo.ReadXmlSchema("a_ulke.xsd")
            tablo.ReadXml("a_ulke.xml")

            For i = 0 To tablo.Rows.Count - 1
                sorgu = ""
                sorgu = "INSERT INTO tbl_ULKE(a_id, a_kod, a_adi, a_sira) "
                sorgu &= " VALUES "
                sorgu &= " ( "
                sorgu &= " " & NULN(tablo, i, "a_id") & ", "
                sorgu &= " N'" & SqlMetin(NULA(tablo, i, "a_id")) & "', "
                sorgu &= " N'" & SqlMetin(NULA(tablo, i, "a_adi")) & "', "
                sorgu &= " " & i + 1 & " "
                sorgu &= " ) "
                SQL_KOS(sorgu, False)
            Next
        Catch ex As Exception
        End Try


        Try
            tablo = New DataTable("a_sehir")
            tablo.ReadXmlSchema("a_sehir.xsd")
            tablo.ReadXml("a_sehir.xml")

            For i = 0 To tablo.Rows.Count - 1
                sorgu = ""
                sorgu = "INSERT INTO tbl_il(a_id, a_adi, a_sira, a_ulkeid) "
                sorgu &= " VALUES "
                sorgu &= " ( "
                sorgu &= " " & NULN(tablo, i, "a_id") & ", "
                sorgu &= " N'" & SqlMetin(NULA(tablo, i, "a_adi")) & "', "
                sorgu &= " " & i + 1 & ", "
                sorgu &= " " & NULN(tablo, i, "a_ulke") & " "
                sorgu &= " ) "
                SQL_KOS(sorgu, False)
            Next
        Catch ex As Exception
        End Try

        Try
            tablo = New DataTable("a_ilce")
            tablo.ReadXmlSchema("a_ilce.xsd")
            tablo.ReadXml("a_ilce.xml")

            For i = 0 To tablo.Rows.Count - 1
                sorgu = ""
                sorgu = "INSERT INTO tbl_ilce(a_bid, a_id, a_adi, a_sira) "
                sorgu &= " VALUES "
                sorgu &= " ( "
                sorgu &= " " & NULN(tablo, i, "a_sehir") & ", "
                sorgu &= " " & NULN(tablo, i, "a_id") & ", "
                sorgu &= " N'" & SqlMetin(NULA(tablo, i, "a_adi")) & "', "
                sorgu &= " " & i + 1 & " "
                sorgu &= " ) "
                SQL_KOS(sorgu, False)
            Next
        Catch ex As Exception
        End Try


        ' Shown once all three blocks have run, whether or not any of them raised an error.
        MKUTU("Aktarım Tamamlandı.", "T", "Bilgi")

    End Sub

    ''' <summary>
    ''' Prepares a value for an N'...' literal: Nothing or DBNull give an empty string, and each
    ''' single quote is doubled, so O'Brien becomes O''Brien.
    ''' </summary>
    Private Function SqlMetin(ByVal deger As Object) As String
        If deger Is Nothing OrElse IsDBNull(deger) Then Return ""
        Return CStr(deger).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Empty handler; the selection here is read only when B_KAYIT saves.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged

    End Sub
End Class
