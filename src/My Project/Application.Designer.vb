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

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GALBEREX.GIRIS
        End Sub
    End Class
End Namespace
