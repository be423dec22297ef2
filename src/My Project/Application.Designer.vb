'------------------------------------------------------------------------------
' The program's start: the login form GIRIS opens first; it hands on to FIRMA_DEG, which shows the
' main window genel.F_ANA. The program ends when the last open form closes. Before the first form,
' the culture is set as on the machines the program was made for.
'------------------------------------------------------------------------------
Option Strict On
Option Explicit On

Imports System.Globalization

Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = False
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
        End Sub

        Protected Overrides Function OnInitialize(ByVal commandLineArgs As Global.System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
            Kultur_Ayarla()
            Pencereleri_Geri_Ver()
            Olcegi_Koru()
            Return MyBase.OnInitialize(commandLineArgs)
        End Function

        ''' <summary>
        ''' Turkish dates (dd.MM.yyyy) and names, with "." as the decimal point: the program writes numbers
        ''' into its SQL text as they print, so the machines it was made for were set so.
        ''' </summary>
        Friend Shared Sub Kultur_Ayarla()
            Dim K As CultureInfo = CType(CultureInfo.GetCultureInfo("tr-TR").Clone(), CultureInfo)
            K.NumberFormat.NumberDecimalSeparator = "." : K.NumberFormat.NumberGroupSeparator = ","
            K.NumberFormat.CurrencyDecimalSeparator = "." : K.NumberFormat.CurrencyGroupSeparator = ","
            K.NumberFormat.PercentDecimalSeparator = "." : K.NumberFormat.PercentGroupSeparator = ","
            CultureInfo.DefaultThreadCurrentCulture = K
            CultureInfo.DefaultThreadCurrentUICulture = K
            Global.System.Threading.Thread.CurrentThread.CurrentCulture = K
            Global.System.Threading.Thread.CurrentThread.CurrentUICulture = K
        End Sub

        ''' <summary>
        ''' The forms were laid out for the machines the program was made for, where their AutoScaleBaseSize (5, 13) is the
        ''' size of the system font and .NET scales nothing. Mono measures the font it puts in its place wider and scales each
        ''' form by about 1.28 as it loads: the forms outgrow a 1280-wide main window, a maximised order's totals cover its
        ''' buttons, and the right-anchored controls on a TabControl's pages are moved twice (as the pages grow, then as
        ''' they are scaled), behind the form's own buttons. Mono reads MONO_MWF_SCALING at each form's load; "disable"
        ''' keeps the forms as they were laid out, as .NET does.
        ''' </summary>
        Friend Shared Sub Olcegi_Koru()
            Global.System.Environment.SetEnvironmentVariable("MONO_MWF_SCALING", "disable")
        End Sub

        Private Shared Izleyici As Modal_Izleyici

        ''' <summary>
        ''' Under Mono a dialog whose ShowDialog ends because it hides or disposes itself (instead of closing or
        ''' setting its DialogResult) leaves the windows behind it disabled; on .NET they come back. Once for the
        ''' program: before each message of its loops, the windows that no open dialog holds are enabled again.
        ''' </summary>
        Friend Shared Sub Pencereleri_Geri_Ver()
            If Izleyici IsNot Nothing Then Return
            Izleyici = New Modal_Izleyici
            Global.System.Windows.Forms.Application.AddMessageFilter(Izleyici)
        End Sub

        Private NotInheritable Class Modal_Izleyici
            Implements Global.System.Windows.Forms.IMessageFilter

            Public Function PreFilterMessage(ByRef m As Global.System.Windows.Forms.Message) As Boolean Implements Global.System.Windows.Forms.IMessageFilter.PreFilterMessage
                Dim Acik As New Global.System.Collections.Generic.List(Of Global.System.Windows.Forms.Form)
                Dim Diyalog As Global.System.Windows.Forms.Form = Nothing
                For Each F As Global.System.Windows.Forms.Form In Global.System.Windows.Forms.Application.OpenForms
                    If F.InvokeRequired Then Continue For
                    Acik.Add(F)
                    If F.Modal AndAlso F.Visible Then Diyalog = F
                Next
                ' with a dialog open, only the last one shown takes the input; with none, every window does
                For Each F In Acik
                    If Not F.Enabled AndAlso (Diyalog Is Nothing OrElse F Is Diyalog) Then F.Enabled = True
                Next
                Return False
            End Function
        End Class

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GALBEREX.GIRIS
        End Sub
    End Class
End Namespace
