''' <summary>The About, EULA, Product Funding, Register and Progress dialogs.</summary>
Public Class DialogTests

    Public Sub New()
        StartFresh()
    End Sub

    <Fact>
    Public Sub AboutShowsTheProductFactsAndItsEulaButtonOpensTheEula()
        Dim oAbout = Run(Function()
                             Dim oForm As New frmAbout
                             oForm.Show()
                             Return oForm
                         End Function)
        Assert.Equal({"About LinkBlizzard", "LinkBlizzard", "Licensed to: " & Environment.UserName & ", ",
                      "Copyright © 2006-2012, LinkBlizzard", "Version: 2.0.0, " & New Date(2012, 3, 15).ToLongDateString()},
                     Run(Function() {oAbout.Text, oAbout.lblProductName.Text, oAbout.lblRegisteredTo.Text, oAbout.lblCopyright.Text, oAbout.lblVersion.Text}))

        Dim strEula As String = Nothing
        Answering(Sub(f)
                      Dim oEula = CType(f, frmAppMsgEULA)
                      strEula = oEula.Text & "|" & oEula.CloseEulaButton.Visible & "|" & oEula.CloseAppMessageButton.Visible & "|" & oEula.EulaTextBox.Text.Contains("End User License Agreement")
                      oEula.CloseEulaButton.PerformClick()
                  End Sub, Sub() oAbout.btnEULA.PerformClick())
        Assert.Equal("Link Blizzard / End User License Agreement|True|False|True", strEula)

        Run(Sub() oAbout.btnClose.PerformClick())
        Assert.True(Run(Function() oAbout.IsDisposed))
    End Sub

    <Fact>
    Public Sub EulaWithoutItsFileSaysSoAndCloses()
        Dim strMoved = AppState.fnEula & ".moved"
        File.Move(AppState.fnEula, strMoved)
        Try
            Dim booOpen As Boolean = True
            Answering(Reply(DialogResult.OK), Sub()
                                                  Dim oEula As New frmAppMsgEULA
                                                  oEula.ShowDialog()
                                                  booOpen = oEula.Visible
                                              End Sub)
            Assert.Equal({"Can not read EULA file: " & AppState.fnEula}, Messages)
            Assert.False(booOpen)
        Finally
            File.Move(strMoved, AppState.fnEula)
        End Try
    End Sub

    <Fact>
    Public Sub ProductFundingShowsItsTitleAndTextAndCloses()
        Dim oSeen As New List(Of String)
        Answering(Sub(f)
                      Dim oFunding = CType(f, frmProductFunding)
                      oSeen.AddRange({oFunding.Text, oFunding.Label1.Text})
                      oFunding.btnClose.PerformClick()
                  End Sub, Sub() AppState.MainWindow.tsmiProductFunding.PerformClick())

        Assert.Equal("Product Funding v2", oSeen(0))
        Assert.StartsWith("Link Blizzard is free to use.", oSeen(1))
    End Sub

    <Fact>
    Public Sub RegisterChecksEachFieldAndStopsAtTheServerItCannotReach()
        Dim oRegister = Run(Function()
                                Dim oForm As New frmAppRegister
                                oForm.Show()
                                Return oForm
                            End Function)
        Dim oSteps = {
            ({"Rudy", "hazon", "et@rna.com", "Confidential"}, MessageResources.RegNoFirstName),
            ({"Ann", "", "et@rna.com", "Confidential"}, MessageResources.RegNoLastName),
            ({"Ann", "Lee", "et@rna.com", "Confidential"}, MessageResources.RegNoEmail),
            ({"Ann", "Lee", "annlee", ""}, MessageResources.NoPWMsg2),
            ({"Ann", "Lee", "annlee", "ann@lee"}, MessageResources.InvalidEmailMsg),
            ({"Ann", "Lee", "annlee", "ann.lee@example.org"}, Nothing)}
        For Each oStep In oSteps
            Answering(Reply(DialogResult.OK), Sub()
                                                  oRegister.txtRegFirstName.Text = oStep.Item1(0)
                                                  oRegister.txtRegLastName.Text = oStep.Item1(1)
                                                  oRegister.txtRegNickName.Text = oStep.Item1(2)
                                                  oRegister.txtRegEmailAddress.Text = oStep.Item1(3)
                                                  oRegister.btnRegister.PerformClick()
                                              End Sub)
            Assert.Equal(If(oStep.Item2 Is Nothing, {}, {oStep.Item2}), Messages)
        Next
        Assert.Equal(AppState.LoginResult.ServerError, DataAccessHelpers.LoadSessionProfile("ann.lee@example.org"))
        Assert.False(oRegister.RegisterConfirm)

        Answering(Reply(DialogResult.No), Sub() oRegister.Close())
        Assert.Equal({MessageResources.ExitProgMsg}, Messages)
        Assert.True(Run(Function() oRegister.Visible))
        Answering(Reply(DialogResult.Yes), Sub() oRegister.Close())
        Assert.True(Run(Function() oRegister.IsDisposed))
    End Sub

    <Fact>
    Public Sub ProgressButtonActsOnItsCaption()
        Dim oCases = {("Retry", DialogResult.No, "Confirm Retry", False, True),
                      ("Retry", DialogResult.Yes, "Confirm Retry", True, False),
                      ("Cancel", DialogResult.No, "Confirm Cancel", False, False),
                      ("Cancel", DialogResult.Yes, "Confirm Cancel", True, False)}
        For Each oCase In oCases
            Dim oProgress = Run(Function()
                                    Dim oForm As New _frmProgress
                                    oForm.Show()
                                    oForm.btnProgressCancel.Text = oCase.Item1
                                    Return oForm
                                End Function)
            Dim strCaption As String = Nothing
            Answering(Sub(f)
                          strCaption = f.Text
                          f.DialogResult = oCase.Item2
                      End Sub, Sub() oProgress.btnProgressCancel.PerformClick())
            Assert.Equal(oCase.Item3, strCaption)
            Assert.Equal((oCase.Item4, oCase.Item5, True), (oProgress.booProgressCancel, oProgress.booProgressRetry, Run(Function() oProgress.Visible)))
        Next

        Dim oClose = Run(Function()
                             Dim oForm As New _frmProgress
                             oForm.Show()
                             oForm.btnProgressCancel.Text = "Close"
                             oForm.btnProgressCancel.PerformClick()
                             Return oForm
                         End Function)
        Assert.True(Run(Function() oClose.IsDisposed))
    End Sub
End Class
