''' <summary>
''' Window whose title gains the version description on load and which closes from its close button.
''' </summary>
Public Class frmProductFunding

    Private Sub frmProductFunding_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the title at load replaces any title set in the designer.
        Me.Text = "Product Funding " & Globals.VersionDesc
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
