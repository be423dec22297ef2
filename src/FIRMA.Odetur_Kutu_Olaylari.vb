' Keeps the payment-type table seeded and handles keyboard and button events for the FIRMA form.
' odetur_guncelle checks ids 1, 2 and 3 one at a time and updates or inserts each one, then copies
' the highest id into a counter row of the maxid table. Its SQL uses the session's KUL.KOD and
' KUL.tfrm. Most event handlers move focus to the next field when Enter is pressed, which gives
' chains such as TextBox17→25→26→24→23→29→16 and TextBox37→38→33→34→35→36→B_KAYIT. The other
' handlers open dialogs, refill the city list from the chosen country, or fill tax-office fields
' from a picker.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraCharts
Imports eyaz.eyazdll4
Partial Public Class FIRMA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents, which the Handles clauses below need so they can
    ''' attach to their events.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Makes sure rows 1, 2 and 3 of TBL exist with their fixed codes and names, then writes the
    ''' highest a_id into the maxid table. Running it again changes no data except the modification user,
    ''' date and time.
    ''' </summary>
    Public Sub odetur_guncelle(ByVal TBL As String)
        ' DT is reused for all four queries. Each SQL_TABLO call replaces it with a new result.
        Dim DT As New DataTable
        Dim SQL As String = ""
        SQL = ""
        SQL = "select a_id"
        SQL += " from " & TBL & ""
        SQL += " where a_id = 1 "
        ' A row coming back for id 1 means it already exists. Then only the code, the name and the
        ' modification fields are rewritten, and the creation fields set at insert time stay as
        ' they are.
        DT = SQL_TABLO(SQL)
        If DT.Rows.Count > 0 Then
            SQL = ""
            SQL = "Update " & TBL & ""
            SQL += " set a_kod = N'1',"
            SQL += " a_adi = N'NAKİT',"
            SQL += " a_muser = N'" & KUL.KOD & "',"
            ' The date goes through TTAR.TR2UK from the short date string, and the time is stored
            ' as the short time string. Both are written as text.
            SQL += " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "',"
            SQL += " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
            SQL += " WHERE(a_id = 1)"
            SQL_KOS(SQL, False)
        Else
            SQL = ""
            SQL = "INSERT INTO " & TBL & " (a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)"
            ' INSERT with a SELECT of literals and no FROM adds exactly one row. The id 1 is
            ' written explicitly instead of being generated.
            SQL += " Select " & 1 & " as a_id,"
            SQL += " N'1' as a_kod,"
            SQL += " N'NAKİT' as a_adi,"
            SQL += " N'" & KUL.KOD & "' as a_cuser,"
            SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            SQL += " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            SQL += " N'" & KUL.KOD & "' as a_muser,"
            SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            SQL += " N'" & Date.Now.ToShortTimeString & "' as a_mtime"
            SQL_KOS(SQL, False)
        End If
        ' The rows are emptied before the next check. The later SQL_TABLO assignment replaces DT
        ' anyway.
        DT.Clear()
        SQL = ""
        SQL = "select a_id"
        SQL += " from " & TBL & ""
        SQL += " where a_id = 2 "
        ' Uses the same check-then-write pattern as id 1, here for id 2.
        DT = SQL_TABLO(SQL)
        If DT.Rows.Count > 0 Then
            SQL = ""
            SQL = "Update " & TBL & ""
            SQL += " set a_kod = N'2',"
            SQL += " a_adi = N'KREDİ KARTI TEK',"
            SQL += " a_muser = N'" & KUL.KOD & "',"
            SQL += " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "',"
            SQL += " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
            SQL += " WHERE(a_id = 2)"
            SQL_KOS(SQL, False)
        Else
            SQL = ""
            ' The insert branch for id 2 sets the creation and modification fields to the same
            ' user, date and time.
            SQL = "INSERT INTO " & TBL & " (a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)"
            SQL += " Select " & 2 & " as a_id,"
            SQL += " N'2' as a_kod,"
            SQL += " N'KREDİ KARTI TEK' as a_adi,"
            SQL += " N'" & KUL.KOD & "' as a_cuser,"
            SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            SQL += " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            SQL += " N'" & KUL.KOD & "' as a_muser,"
            SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            SQL += " N'" & Date.Now.ToShortTimeString & "' as a_mtime"
            SQL_KOS(SQL, False)
        End If
        DT.Clear()
        SQL = ""
        SQL = "select a_id"
        SQL += " from " & TBL & ""
        SQL += " where a_id = 3 "
        ' Uses the same pattern again for id 3, the last of the fixed rows.
        DT = SQL_TABLO(SQL)
        If DT.Rows.Count > 0 Then
            SQL = ""
            SQL = "Update " & TBL & ""
            SQL += " set a_kod = N'3',"
            SQL += " a_adi = N'KREDİ KARTI TAKSİT',"
            SQL += " a_muser = N'" & KUL.KOD & "',"
            SQL += " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "',"
            SQL += " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
            SQL += " WHERE(a_id = 3)"
            SQL_KOS(SQL, False)
        Else
            SQL = ""
            ' The insert for id 3 follows the same form as ids 1 and 2.
            SQL = "INSERT INTO " & TBL & " (a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)"
            SQL += " Select " & 3 & " as a_id,"
            SQL += " N'3' as a_kod,"
            SQL += " N'KREDİ KARTI TAKSİT' as a_adi,"
            SQL += " N'" & KUL.KOD & "' as a_cuser,"
            SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            SQL += " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            SQL += " N'" & KUL.KOD & "' as a_muser,"
            SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            SQL += " N'" & Date.Now.ToShortTimeString & "' as a_mtime"
            SQL_KOS(SQL, False)
        End If
        SQL = ""
        ' The highest id is read from KUL.tfrm & "odetur" whatever TBL was passed. The three blocks
        ' above only affect it when TBL names that same table.
        SQL = "Select a_id"
        ' All a_id values are fetched, and the maximum is worked out in memory with
        ' DataTable.Compute, not in SQL.
        SQL += " FROM " & KUL.tfrm & "odetur"
        DT = SQL_TABLO(SQL)
        ' If the table has no rows, the maxid counter is left as it was.
        If DT.Rows.Count > 0 Then
            SQL = ""
            SQL = "Update " & KUL.tfrm & "maxid"
            ' This stores the highest a_id, not the number of rows. For example, ids 1, 2, 3 and 7
            ' give a_max = 7, not 4.
            SQL += " set a_max = " & Val(DT.Compute("MAX(a_id)", "").ToString()) & ""
            ' Only the maxid row with a_id 22 and a_tur KART is changed. If Compute returns DBNull
            ' because every a_id is null, ToString gives an empty string and Val turns it into 0.
            SQL += " WHERE (a_id = 22) AND (a_tur = N'KART')"
            SQL_KOS(SQL, False)
        End If
    End Sub

    ''' <summary>
    ''' This handler is empty, so switching tabs runs no code here.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' This TextChanged handler is empty, like the other empty ones in this file. Typing in the box
    ''' triggers nothing.
    ''' </summary>
    Private Sub TextBox14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox14.TextChanged

    End Sub

    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged

    End Sub

    ''' <summary>
    ''' Enter (character 13) moves focus to TextBox25. Setting Handled keeps the keystroke out of
    ''' the TextBox, so no Enter character is processed there.
    ''' </summary>
    Private Sub TextBox17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox17.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox25.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox25_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox25.TextChanged

    End Sub

    ''' <summary>
    ''' This is the second step of the Enter chain that starts at TextBox17. It continues to
    ''' TextBox26.
    ''' </summary>
    Private Sub TextBox25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox25.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox26.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox26_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox26.TextChanged

    End Sub

    ''' <summary>
    ''' The Enter chain goes from TextBox26 to TextBox24, out of numeric order.
    ''' </summary>
    Private Sub TextBox26_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox26.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox24.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox24.TextChanged

    End Sub

    ''' <summary>
    ''' TextBox24 passes focus to TextBox23.
    ''' </summary>
    Private Sub TextBox24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox24.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox23.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox23_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox23.TextChanged

    End Sub

    ''' <summary>
    ''' TextBox23 jumps to TextBox29, which then sends Enter on to TextBox16.
    ''' </summary>
    Private Sub TextBox23_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox23.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox29.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged

    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged

    End Sub

    Private Sub TextBox27_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox27.TextChanged

    End Sub

    ''' <summary>
    ''' This step belongs to the chain TextBox13→27→28. TextBox28 ends the chain by switching tabs.
    ''' </summary>
    Private Sub TextBox27_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox27.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox28.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged

    End Sub

    ''' <summary>
    ''' The KeyDown handler is empty, so keys in TextBox9 get no special handling.
    ''' </summary>
    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown

    End Sub

    ''' <summary>
    ''' Focus moves to ComboBox1 first, and then the TabControl switches to its second page (index
    ''' 1). TabPages(1) throws if the control has fewer than two pages.
    ''' </summary>
    Private Sub TextBox28_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox28.KeyPress
        If e.KeyChar = Chr(13) Then
            ComboBox1.Focus()
            e.Handled = True
            TabControl1.SelectedTab = TabControl1.TabPages(1)
        End If
    End Sub

    Private Sub TextBox29_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox29.TextChanged

    End Sub

    ''' <summary>
    ''' TextBox29 sends Enter to TextBox16, the last box in the chain that starts at TextBox17.
    ''' </summary>
    Private Sub TextBox29_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox29.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox16.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox22.TextChanged

    End Sub

    Private Sub TextBox28_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox28.TextChanged

    End Sub

    ''' <summary>
    ''' TextBox13 starts the short chain that leads to ComboBox1 and the page switch.
    ''' </summary>
    Private Sub TextBox13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox13.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox27.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' ShowDialog blocks, so TextBox1 gets focus only after the F_MDONEM dialog closes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim baglanti As New F_MDONEM
        baglanti.ShowDialog()
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' This Enter handler is empty, so entering the group box does nothing.
    ''' </summary>
    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub TextBox30_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox30.TextChanged

    End Sub

    ''' <summary>
    ''' This starts the chain TextBox30→31→32, which ends on the country combo ComboBox11.
    ''' </summary>
    Private Sub TextBox30_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox30.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox31.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox31_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox31.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox32.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter in TextBox32 moves to ComboBox11. Changing the selection there refills the city list
    ''' in ComboBox4.
    ''' </summary>
    Private Sub TextBox32_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox32.KeyPress
        If e.KeyChar = Chr(13) Then
            ComboBox11.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' This is part of the chain TextBox37→38→33→34→35→36.
    ''' </summary>
    Private Sub TextBox33_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox33.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox34.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox34_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox34.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox35.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both TextBox40 and TextBox35, so Enter in either box sends focus to
    ''' TextBox36.
    ''' </summary>
    Private Sub TextBox35_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox40.KeyPress, TextBox35.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox36.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' TextBox36 is the last field in its chain. Enter puts focus on B_KAYIT, so a second Enter
    ''' presses that button.
    ''' </summary>
    Private Sub TextBox36_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox36.KeyPress
        If e.KeyChar = Chr(13) Then
            B_KAYIT.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox36_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox36.TextChanged

    End Sub

    ''' <summary>
    ''' Show is modeless, so this method returns at once and A_STOK_BUL stays open next to the form.
    ''' The handlers for Button7, Button8 and SimpleButton1 use ShowDialog and block instead.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim baglanti As New A_STOK_BUL
        baglanti.Show()
    End Sub

    ''' <summary>
    ''' A_DEVIR is modal, and nothing on this form is refreshed after it closes.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim baglanti As New A_DEVIR
        baglanti.ShowDialog()
    End Sub

    ''' <summary>
    ''' A_BAGSEC is opened modally, and its result is not read.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim bag As New A_BAGSEC
        bag.ShowDialog()
    End Sub

    ''' <summary>
    ''' Islem_Kilitle is shown modally, and no value is read back afterwards.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim bag As New Islem_Kilitle
        bag.ShowDialog()
    End Sub

    ''' <summary>
    ''' Cari_Islem_Kontrol opens modelessly as an MDI child of genel.F_ANA, not as a dialog over
    ''' this form.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Dim bag As New Cari_Islem_Kontrol
        bag.MdiParent = genel.F_ANA
        bag.Show()
    End Sub

    ''' <summary>
    ''' The city list in ComboBox4 is rebuilt on every country change. Val turns SelectedValue into
    ''' a number, so a non-numeric value becomes 0. Every returned row has a_id 1, so a city's value
    ''' column does not tell cities apart, and only a_adi varies.
    ''' </summary>
    Private Sub ComboBox11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox11.SelectedIndexChanged
        Dim DT As New DataTable
        Dim SQL As String = ""
        SQL = "SELECT 1 as a_id, a_adi"
        SQL += " FROM tbl_sehir"
        SQL += " WHERE a_ulke=" & Val(ComboBox11.SelectedValue)
        DT = SQL_TABLO(SQL, "T", False, False, False)
        ComboBox4.DataSource = DT
    End Sub

    ''' <summary>
    ''' Enter in TextBox37 moves to TextBox38, the first step of the chain that ends at B_KAYIT.
    ''' </summary>
    Private Sub TextBox37_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox37.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox38.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' TextBox38 jumps to TextBox33, which continues to TextBox34 and then TextBox35.
    ''' </summary>
    Private Sub TextBox38_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox38.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox33.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' VergiDairesi is modal. Only when its Tamam flag is True are the vdkod and vdad values of the
    ''' selected row, read through bag.XG, copied into TextBox40 and TextBox35. If the flag is
    ''' False, both boxes keep their contents.
    ''' </summary>
    Private Sub VD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VD.Click
        Dim bag As New VergiDairesi
        bag.ShowDialog()
        If bag.Tamam = True Then
            TextBox40.Text = bag.XG.X_NULA(bag.XG.X_Secili_Satir, "vdkod")
            TextBox35.Text = bag.XG.X_NULA(bag.XG.X_Secili_Satir, "vdad")
        End If
    End Sub

End Class
