' Runs at startup: it reads command-line switches, then makes sure the WebView2 runtime is
' present. If no registry entry is found, it downloads the installer and runs it silently. It then
' sets theme colors, the thread culture and shared brush resources, and finally creates and shows
' appMain. Switch parsing comes first, so a software-only render mode is already set before
' anything is created. The installer wait blocks the startup thread until the installer process
' exits. Option Compare Text makes this file's string comparisons, including the Select Case on
' switches, case-insensitive.
Option Compare Text

Imports Telerik.Windows.Controls
Imports Telerik.Windows.Controls.FluentPalette
Imports Telerik.Windows.Controls.MaterialControls
Imports System.Globalization
Imports System.Threading
Imports System.Windows
Imports System.Windows.Media

''' <summary>
''' Interaction logic for Application.xaml
''' </summary>
Partial Public Class Application

  ''' <summary>
  ''' Shared, so it can be read from anywhere as Application.ApplicationName; it is filled in during
  ''' startup.
  ''' </summary>
  Shared Property ApplicationName As String

  ''' <summary>
  ''' Set to True only by the /KEEPWIUSE switch; it stays False otherwise.
  ''' </summary>
  Private Property KeepWiuse As Boolean

  Private Sub Application_Startup(sender As Object, e As StartupEventArgs) Handles Me.Startup

    ' Runs before any window is created, so a render mode chosen with /HA:OFF is already in place
    ' when appMain is built.
    CheckCommandLineParameters()

    ' check if we need to install the WebView2 control
    Dim getWebView2Version As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\WOW6432NODE\MICROSOFT\EDGEUPDATE\CLIENTS\{F3017226-FE2A-4295-8BDF-00C3A9A7E4C5}", "PV", Nothing)
    ' The four lookups are tried in order and the first non-Nothing value wins. Any value found,
    ' whatever its content, counts as installed.
    If getWebView2Version Is Nothing Then
      getWebView2Version = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\EdgeUpdate\Clients\{F3017226-FE2A-4295-8BDF-00C3A9A7E4C5}", "pv", Nothing)
      If getWebView2Version Is Nothing Then
        getWebView2Version = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\EdgeUpdate\Clients\{F3017226-FE2A-4295-8BDF-00C3A9A7E4C5}", "PV", Nothing)
        If getWebView2Version Is Nothing Then
          getWebView2Version = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\EdgeUpdate\Clients\{F3017226-FE2A-4295-8BDF-00C3A9A7E4C5}", "PV", Nothing)
        End If
      End If
    End If

    Dim isWebView2Installed As Boolean = Not getWebView2Version Is Nothing

    Dim webView2Process As Process = Nothing

    If Not isWebView2Installed Then
      'need to install WebView2 runtime first
      Dim webView2InstallerDownloadLocation As String = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "MicrosoftEdgeWebview2Setup.exe")
      ' DownloadFile blocks until the file is written, replaces an earlier copy at the same path
      ' and throws if the download fails; nothing here catches that exception.
      Dim webClient As New System.Net.WebClient
      'prior to deploying, we need to download the WebView2 runtime. we are using here the "downloadBootstrapper" since it is the smallest
      webClient.DownloadFile("https://go.microsoft.com/fwlink/p/?LinkId=2124703", webView2InstallerDownloadLocation)
      webClient.Dispose()

      webView2Process = New Process
      webView2Process.StartInfo.WindowStyle = ProcessWindowStyle.Hidden 'show no command shell (black window)
      webView2Process.StartInfo.CreateNoWindow = True
      webView2Process.StartInfo.FileName = webView2InstallerDownloadLocation
      webView2Process.StartInfo.Arguments = "/silent /install"

      ' Polling once a second keeps the startup thread busy, so no window appears until the
      ' installer process has exited.
      Dim runProcess As Boolean = webView2Process.Start
      While (Not webView2Process.HasExited)
        Thread.Sleep(1000)
      End While

      webView2Process.Dispose()
    End If

    ' MATERIALS THEME
    ThemeEffectsHelper.IsAcrylicEnabled = False

    ' All four accent states share one gray, so pressed, hover and focused states look alike.
    FluentPalette.Palette.AccentPressedColor = Color.FromRgb(100, 100, 100)
    FluentPalette.Palette.AccentColor = Color.FromRgb(100, 100, 100)
    FluentPalette.Palette.AccentMouseOverColor = Color.FromRgb(100, 100, 100)
    FluentPalette.Palette.AccentFocusedColor = Color.FromRgb(100, 100, 100)

    FluentPalette.Palette.FocusThickness = New Thickness(1)

    ' Fixing en-US on this thread makes number formatting predictable, e.g. Format(12.5, "0.00")
    ' gives "12.50" with a point, as used by the cart price texts.
    Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-US")

    ApplicationName = "Wiuse"

    ' The brushes are stored under fixed keys in the application resources before appMain is
    ' created, so lookups by these keys find these colors.
    Application.Current.Resources("SolidColorBrushPageBackground") = New Media.SolidColorBrush(System.Windows.Media.Color.FromRgb(250, 250, 250))

    Application.Current.Resources("SolidColorBrushButtonBackground") = New Media.SolidColorBrush(System.Windows.Media.Color.FromRgb(134, 240, 166))
    Application.Current.Resources("SolidColorBrushButtonMouseOverBackground") = New Media.SolidColorBrush(System.Windows.Media.Color.FromRgb(59, 195, 133))
    Application.Current.Resources("SolidColorBrushButtonPressedBackground") = New Media.SolidColorBrush(System.Windows.Media.Color.FromRgb(59, 195, 133))

    Application.Current.Resources("SolidColorBrushHeaderBorder") = New Media.SolidColorBrush(System.Windows.Media.Color.FromRgb(63, 163, 77))

    Application.Current.Resources("SolidColorBrushAlternateContentBackground") = New Media.SolidColorBrush(System.Windows.Media.Color.FromRgb(221, 255, 221))
    Application.Current.Resources("SolidColorBrushContentBackground") = New Media.SolidColorBrush(System.Windows.Media.Color.FromRgb(238, 255, 238))
    ' FromArgb takes alpha first, so 255 makes these brushes fully opaque, the same as FromRgb.
    Application.Current.Resources("SolidColorBrushContentHoveredBackground") = New Media.SolidColorBrush(System.Windows.Media.Color.FromArgb(255, 255, 255, 170))
    Application.Current.Resources("SolidColorBrushContentSelectedBackground") = New Media.SolidColorBrush(System.Windows.Media.Color.FromArgb(255, 255, 255, 0))

    Application.Current.Resources("SolidColorBrushHeaderBackground") = New Media.SolidColorBrush(System.Windows.Media.Color.FromRgb(59, 195, 133))
    Application.Current.Resources("SolidColorBrushHeaderForeground") = New Media.SolidColorBrush(System.Windows.Media.Color.FromRgb(255, 255, 255))
    Application.Current.Resources("SolidColorBrushFooterBackground") = New Media.SolidColorBrush(System.Windows.Media.Color.FromRgb(51, 51, 51))

    Dim appMain As New k
    appMain.Show()

  End Sub

  Private Sub CheckCommandLineParameters()
    Dim commandLineArgs As String() = Environment.GetCommandLineArgs

    Dim commandLineSplits As String()

    Dim commandLineSplitsFirst As String
    Dim commandLineSplitsLast As String

    ' The first element is normally the program path; only arguments that start with "/" are
    ' examined.
    For Each s As String In commandLineArgs

      If s.StartsWith("/") Then
        ' Splitting on ":" separates the switch from its value, e.g. "/ha:off" gives "/ha" and
        ' "off"; anything after a second colon is ignored.
        commandLineSplits = Split(s, ":")

        commandLineSplitsFirst = commandLineSplits(0).ToUpper
        Select Case commandLineSplitsFirst
          Case "/HARDWAREACCELERATION", "/HA"
            ' A switch given as /HA with no ":" part has no value and keeps the default. Only
            ' "OFF" selects software rendering; any other value keeps the default.
            commandLineSplitsLast = If(commandLineSplits.Length > 1, commandLineSplits(1).ToUpper, "")
            If commandLineSplitsLast = "OFF" Then
              System.Windows.Media.RenderOptions.ProcessRenderMode = Interop.RenderMode.SoftwareOnly
            End If
          ' This switch takes no value; any text after a colon is ignored because only the first
          ' part is compared.
          Case "/KEEPWIUSE"
            KeepWiuse = True
        End Select
      End If

    Next

  End Sub

End Class
