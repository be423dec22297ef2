' Shows a small borderless notification window holding a title and a description, reusing one Form
' instance that ShowNewForm recreates only after it has been disposed. ShowNewForm calls InitForm
' before CheckSumNotifyController, so the window is named notify plus the counter value from
' before the increment. The CloseForm overloads find windows by that name among the open forms.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Threading

Public Class NotificationScreenLib

    ''' <summary>
    ''' Bu kısım  bildirimimizin kaç sonucu göstereceğini kontrol eder.
    ''' NotificationScreenLibin en önemli kısmı bu kısımdır.
    ''' </summary>
    Private ResultCounter As Integer = 0

    ''' <summary>
    ''' Limit above which ResultCounter wraps, and the upper bound given to ReDim in
    ''' RefreshNotifyControllerCounts.
    ''' </summary>
    Private TotalAvailableNotify As Integer = 0

    Private VisibleNotifiyCounter As Integer = 0

    Private NotifyController() As Boolean

    Private notifyScreen As New System.Windows.Forms.Form

    ''' <summary>
    ''' Closer nesnesi bildirimin kapatılmasını thread olarak çalıştırır.
    ''' </summary>
    ''' <remarks></remarks>
    Private Closer As System.Threading.Thread


    ''' <summary>
    '''Bu bölüm notificationscreenlib'in formunun özelliklerini düzenler.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub InitForm(Optional BaslikText As String = Nothing,
     Optional AciklamaText As String = Nothing)
        Dim notifySize As New Size(323, 115)
        Dim notifyLocation As New Point(0, 0)

        Dim viewNotificationTitle As New Label
        Dim viewNotificationDesc As New Label

        With notifyScreen
            .Name = "notify" & ResultCounter.ToString
            .Size = notifySize
            .Location = notifyLocation
            .FormBorderStyle = FormBorderStyle.None
            .BackColor = Color.WhiteSmoke
            ' Clearing first makes each InitForm call replace the earlier labels instead of adding
            ' another pair.
            .Controls.Clear()

        End With
        With viewNotificationTitle
            ' In Visual Basic a string compared equal to Nothing is also true when empty, so both
            ' cases give an empty title.
            .Text = IIf(BaslikText = Nothing, "", BaslikText)
            .AutoSize = True
            .Font = New Font("Segoe UI", 20)
            .ForeColor = Color.Black
            .BackColor = Color.Transparent
            .Visible = True
            .Location = New Point(84, 12)
        End With
        With viewNotificationDesc
            .Text = IIf(AciklamaText = Nothing, "", AciklamaText)
            .AutoSize = True
            .Font = New Font("Segoe UI", 12)
            .ForeColor = Color.Black
            .BackColor = Color.Transparent
            .Visible = True
            .Location = New Point(84, 39)
        End With
        notifyScreen.Controls.Add(viewNotificationTitle)
        notifyScreen.Controls.Add(viewNotificationDesc)

    End Sub

    ''' <summary>
    ''' Bu bölüm ekrana gösterdiğimiz notificationscreenlib kısmını gösterir.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ShowNewForm(baslik As String, aciklama As String)
        If notifyScreen.IsDisposed Then
            notifyScreen = New System.Windows.Forms.Form
        End If
        InitForm(baslik, aciklama)
        CheckSumNotifyController()
        notifyScreen.Show()

    End Sub


    ''' <summary>
    ''' notificationscreenlib'in formunu kapatır.
    ''' </summary>
    ''' <param name="f"></param>
    ''' <remarks></remarks>
    Public Sub CloseForm(f As Form)
        System.Windows.Forms.Application.OpenForms.Item(f.Name).Close()
    End Sub


    Public Sub CloseForm(formId As Integer)
        ' A form named notify plus formId must be open; otherwise the lookup returns Nothing.
        System.Windows.Forms.Application.OpenForms.Item("notify" & formId).Close()
    End Sub

    Public Sub RefreshNotifyControllerCounts()
        ' ReDim with upper bound TotalAvailableNotify gives TotalAvailableNotify + 1 elements and
        ' discards earlier values.
        ReDim NotifyController(TotalAvailableNotify)
    End Sub

    Public Sub CheckSumNotifyController()
        ' With TotalAvailableNotify at 0, the first call moves the counter from 0 to 1, and each
        ' later call resets 1 to 0 and increments back to 1, so every window after notify0 is
        ' named notify1.
        If ResultCounter > TotalAvailableNotify Then
            ResultCounter = 0
        End If

        'ilk bildiriim görüntülendi,bir sonrakine gönder

        ResultCounter += 1
    End Sub

    Public Sub CloseForm(ByRef userC As Control, Optional sure As TimeSpan = Nothing)
        Closer = New Thread(Sub()
            ' An omitted sure is TimeSpan.Zero, which equals Nothing, so no sleep happens.
            If sure <> Nothing Then Thread.Sleep(sure)
            VisibleNotifiyCounter -= 1
        End Sub)
    End Sub


End Class
