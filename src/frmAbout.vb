Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        hpAbout.HelpNamespace = GetHelpFilePath()                                   'Add the Help file to the controls options
        ' Help for this form opens by topic, not by the contents or index page.
        hpAbout.SetHelpNavigator(Me, HelpNavigator.Topic)                           'Set the help navigator to topic mode
        ' The topic is the form's name plus ".htm", e.g. "frmAbout.htm".
        hpAbout.SetHelpKeyword(Me, Me.Name & ".htm")                                'Set the keyword linked to this control
    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fieVersionInfo As FileVersionInfo                                       'File version object

        'Get the file info 
        fieVersionInfo = FileVersionInfo.GetVersionInfo( _
                                        Reflection.Assembly.GetExecutingAssembly.Location)

        'Save all the file properties to the form objects.
        lbTitle.Text = fieVersionInfo.ProductName                                   'Save the title
        lbCopyright.Text = fieVersionInfo.LegalCopyright.ToString                   'Save the copyright
        lbVersion.Text = "Version " & CStr(fieVersionInfo.FileMajorPart) & "." & _
                                      CStr(fieVersionInfo.FileMinorPart) & "." & _
                                      CStr(fieVersionInfo.FileBuildPart) & "." & _
                                      CStr(fieVersionInfo.FilePrivatePart)          'Save the version

        ' The link starts at 0 and runs 65000 characters, so it covers the whole label text; its
        ' LinkData is what the click handler opens.
        llBravetroBE.Links.Add(0, 65000, "http://www.vendor-site.example")
        ' The subject reads as product name, " v", then product version.
        llBravetroPandorabe.Links.Add(0, 65000, "mailto:feedback@vendor-site.example?subject=" & Application.ProductName & " v" & Application.ProductVersion)

        'Set the Shareware label
        If g_AppOptions.IsRegistered = True Then                                    'For registered versions...
            labShareware.Text = "REGISTERED"
        Else                                                                        'For shareware versions...
            labShareware.Text = "SHAREWARE"
        End If

        lbWarning.Text = "Warning: This computer program is protected by copyright law and international treaties. Unauthorized reproduction or distribution of this program, or any portion of it, may result in severe civil and criminal penalties, and will be prosecuted to the maximum extent possible under law."

        'Clean up resources
        fieVersionInfo = Nothing
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub llBravetroBE_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llBravetroBE.LinkClicked
        ' LinkData holds the target string added in Load.
        OpenURL(e.Link.LinkData.ToString)
    End Sub

    Private Sub llBravetroPandorabe_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llBravetroPandorabe.LinkClicked
        OpenURL(e.Link.LinkData.ToString)
    End Sub
End Class
