' Part of the STOK form that fills a combo box from a data table, moves focus forward when Enter
' is pressed in two text boxes, and shows a value found for a code typed into one of thirteen text
' boxes. HesapPlaniBul takes a slot number and cleans that slot's text in place. It then asks a
' new sinifmuh instance through F_HP_BUL and either writes the a_03_adi field of its BILGI result
' into the paired label or clears that label. No state is kept between calls, since each lookup
' builds its own sinifmuh.
Imports eyaz

Partial Public Class STOK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes the table, the fixed column names a_id and a_kod, and the combo box to
    ''' eyazdll4.LCD_doldur, so every table handed in here is read through those two column names.
    ''' </summary>
    Public Sub DOVIZ_DOLDUR(ByVal DT As DataTable, ByRef CB As ComboBox)
        eyazdll4.LCD_doldur(DT, "a_id", "a_kod", CB)
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Chr(13) is the carriage return sent by the Enter key. Setting Handled consumes the key
        ' press here, so Enter acts only as a move to TextBox40.
        If e.KeyChar = Chr(13) Then
            TextBox40.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same Enter-to-next-field pattern as above, moving focus to TextBox6.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox6.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Yer picks which text box and label pair is handled, and any value outside 1 to 13 falls
    ''' through the Select Case and changes nothing. The numbers do not follow control order: for
    ''' example, 9 uses TextBox80 and Label123, while 10 uses TextBox78 and Label122.
    ''' </summary>
    Private Sub HesapPlaniBul(ByVal Yer As Integer)
        ' A fresh instance per call, so BILGI holds only the result of this lookup.
        Dim SinifMuhS As New sinifmuh

        Select Case Yer
            Case 1
                ' The text is rewritten in the box itself before the lookup, so the user sees the
                ' change. A typed 120,01 becomes 120.01, and any apostrophe becomes ´, so no
                ' single quote reaches F_HP_BUL.
                TextBox49.Text = TextBox49.Text.Replace(",", ".")
                TextBox49.Text = TextBox49.Text.Replace("'", "´")
                ' On success the label shows a_03_adi from BILGI. On failure it is cleared, so no
                ' name from an earlier code stays beside the box.
                If SinifMuhS.F_HP_BUL(TextBox49.Text) = True Then
                    Label102.Text = SinifMuhS.BILGI.a_03_adi
                Else
                    Label102.Text = ""
                End If
            Case 2
                TextBox50.Text = TextBox50.Text.Replace(",", ".")
                TextBox50.Text = TextBox50.Text.Replace("'", "´")
                If SinifMuhS.F_HP_BUL(TextBox50.Text) = True Then
                    Label103.Text = SinifMuhS.BILGI.a_03_adi
                Else
                    Label103.Text = ""
                End If
            Case 3
                TextBox51.Text = TextBox51.Text.Replace(",", ".")
                TextBox51.Text = TextBox51.Text.Replace("'", "´")
                If SinifMuhS.F_HP_BUL(TextBox51.Text) = True Then
                    Label104.Text = SinifMuhS.BILGI.a_03_adi
                Else
                    Label104.Text = ""
                End If
            Case 4
                TextBox52.Text = TextBox52.Text.Replace(",", ".")
                TextBox52.Text = TextBox52.Text.Replace("'", "´")
                If SinifMuhS.F_HP_BUL(TextBox52.Text) = True Then
                    Label105.Text = SinifMuhS.BILGI.a_03_adi
                Else
                    Label105.Text = ""
                End If
            Case 5
                TextBox54.Text = TextBox54.Text.Replace(",", ".")
                TextBox54.Text = TextBox54.Text.Replace("'", "´")
                If SinifMuhS.F_HP_BUL(TextBox54.Text) = True Then
                    Label106.Text = SinifMuhS.BILGI.a_03_adi
                Else
                    Label106.Text = ""
                End If
            Case 6
                TextBox55.Text = TextBox55.Text.Replace(",", ".")
                TextBox55.Text = TextBox55.Text.Replace("'", "´")
                If SinifMuhS.F_HP_BUL(TextBox55.Text) = True Then
                    Label107.Text = SinifMuhS.BILGI.a_03_adi
                Else
                    Label107.Text = ""
                End If
            Case 7
                TextBox56.Text = TextBox56.Text.Replace(",", ".")
                TextBox56.Text = TextBox56.Text.Replace("'", "´")
                If SinifMuhS.F_HP_BUL(TextBox56.Text) = True Then
                    Label108.Text = SinifMuhS.BILGI.a_03_adi
                Else
                    Label108.Text = ""
                End If
            Case 8
                TextBox57.Text = TextBox57.Text.Replace(",", ".")
                TextBox57.Text = TextBox57.Text.Replace("'", "´")
                If SinifMuhS.F_HP_BUL(TextBox57.Text) = True Then
                    Label109.Text = SinifMuhS.BILGI.a_03_adi
                Else
                    Label109.Text = ""
                End If
            ' Slots 9 through 13 use controls out of numeric order, so callers must pass the
            ' number matching the box they mean.
            Case 9
                TextBox80.Text = TextBox80.Text.Replace(",", ".")
                TextBox80.Text = TextBox80.Text.Replace("'", "´")
                If SinifMuhS.F_HP_BUL(TextBox80.Text) = True Then
                    Label123.Text = SinifMuhS.BILGI.a_03_adi
                Else
                    Label123.Text = ""
                End If
            Case 10
                TextBox78.Text = TextBox78.Text.Replace(",", ".")
                TextBox78.Text = TextBox78.Text.Replace("'", "´")
                If SinifMuhS.F_HP_BUL(TextBox78.Text) = True Then
                    Label122.Text = SinifMuhS.BILGI.a_03_adi
                Else
                    Label122.Text = ""
                End If
            Case 11
                TextBox91.Text = TextBox91.Text.Replace(",", ".")
                TextBox91.Text = TextBox91.Text.Replace("'", "´")
                If SinifMuhS.F_HP_BUL(TextBox91.Text) = True Then
                    Label145.Text = SinifMuhS.BILGI.a_03_adi
                Else
                    Label145.Text = ""
                End If
            Case 12
                TextBox90.Text = TextBox90.Text.Replace(",", ".")
                TextBox90.Text = TextBox90.Text.Replace("'", "´")
                If SinifMuhS.F_HP_BUL(TextBox90.Text) = True Then
                    Label144.Text = SinifMuhS.BILGI.a_03_adi
                Else
                    Label144.Text = ""
                End If
            ' Last slot. Adding another pair means another Case with the same replace, lookup and
            ' label steps.
            Case 13
                TextBox93.Text = TextBox93.Text.Replace(",", ".")
                TextBox93.Text = TextBox93.Text.Replace("'", "´")
                If SinifMuhS.F_HP_BUL(TextBox93.Text) = True Then
                    Label152.Text = SinifMuhS.BILGI.a_03_adi
                Else
                    Label152.Text = ""
                End If
        End Select

    End Sub

End Class
