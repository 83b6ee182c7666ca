''' <summary>
''' The About box: the product's name, version and company, as the assembly gives them.
''' </summary>
Public Class frmAbout
    Inherits Form

    Public Sub New()
        Text = "About " & My.Application.Info.ProductName
        ClientSize = New Size(300, 90)
        Controls.Add(New Label With {.AutoSize = True, .Location = New Point(12, 12),
            .Text = My.Application.Info.ProductName & vbCrLf & "Version " & My.Application.Info.Version.ToString & vbCrLf & My.Application.Info.CompanyName})
    End Sub
End Class
