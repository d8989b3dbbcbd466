' Fills the about dialog's labels and tooltip from Globals and AppState when it loads, including a
' release date parsed from Globals.Version. Its handlers open the address stored on the link
' label, close the form, and show the licence form modally.
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Drawing.Drawing2D
Imports System.Drawing

Public Class frmAbout

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Text = "About " & Globals.ProductVersion

        lnkLbllVisitWebsite.Text = "Visit " & Globals.ProductVersion & "'s web site" & ControlChars.NullChar

        ' The address is kept in LinkData, so the click handler opens it without depending on the
        ' label text.
        Dim linkData As New LinkLabel.Link()
        linkData.LinkData = "http://www.product-home.example"

        lnkLbllVisitWebsite.Links.Add(linkData)

        'Web site link
        ToolTip1.SetToolTip(lnkLbllVisitWebsite, "Click " & ControlChars.NewLine & ControlChars.NewLine & ControlChars.NewLine & Globals.ProductVersion & "'s web site" & ControlChars.NewLine & ControlChars.NewLine & ControlChars.NewLine & ControlChars.NewLine & Globals.ProductVersion & "Point your browser to the home for the latest" & ControlChars.NewLine & "news, upgrades and product updates.")

        lblRegisteredTo.Text = "Licensed to: " & AppState.g_pAppEnvironment.RegisteredUserName & ", " & AppState.g_pAppEnvironment.RegisteredCompany

        Dim appCompany As String = String.Empty

        ' When the two company values differ, SubCompany follows Company.
        If Globals.Company = Globals.SubCompany Then
            appCompany = Globals.Company
        Else
            appCompany = Globals.Company & " (" & Globals.SubCompany & ")"
        End If

        ' Version is read by fixed position: characters one and two give the month, four and five
        ' the day, and the last four the year, so character three is skipped; any non-numeric part
        ' makes CInt throw and the load fails.
        Dim intMonth As Integer = CInt(Strings.Left(Globals.Version, 2))
        Dim intDayOfMonth As Integer = CInt(Mid(Globals.Version, 4, 2))
        Dim intYear As Integer = CInt(Strings.Right(Globals.Version, 4))
        Dim dteReleaseDate As Date = DateSerial(intYear, intMonth, intDayOfMonth)

        lblProductName.Text = Globals.ProductVersion
        lblCopyright.Text = "Copyright © " & Globals.CopyrightPeriod & ", " & appCompany
        lblVersion.Text = "Version: " & Globals.BuildNumber & ", " & dteReleaseDate.ToLongDateString()

        btnClose.Focus()

    End Sub

    Private Sub lnkLbllVisitWebsite_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLbllVisitWebsite.LinkClicked
        ' Passes the link's stored data to the shell, which opens a web address in the default
        ' browser.
        System.Diagnostics.Process.Start(e.Link.LinkData)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEULA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEULA.Click

        Dim frmEULA As New frmAppMsgEULA()

        frmEULA.booShowCloseButton = True

        frmEULA.ShowDialog()
        ' A form shown with ShowDialog is only hidden when closed, so it must be disposed
        ' explicitly.
        frmEULA.Dispose()

    End Sub

End Class
