''' <summary>
''' About box that first applies the configured back and fore colours, then fills its title and
''' labels from the running assembly's information. The OK button closes the form, and the link
''' label opens a web page in the system's default handler.
''' </summary>
Public NotInheritable Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ColourMe()
        ' Set the title of the form.
        Dim applicationTitle As String
        ' When no title is set, the assembly name without its extension is used instead.
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        ' Appends to the label's designer text, so the result is correct only if Load runs once
        ' for each form instance.
        Me.LabelNet.Text = LabelNet.Text & " : " & gvNetVersion
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    Private Sub lnkWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkWeb.Click
        Process.Start("http://www.valreno.net")
    End Sub

    Private Sub ColourMe()
        Dim vForeColor, vBackColor As System.Drawing.Color
        ' The settings hold packed ARGB integers. The link also gets the form's background so the
        ' two match.
        vBackColor = System.Drawing.Color.FromArgb(AppSettings.Environment.BackColour)
        vForeColor = System.Drawing.Color.FromArgb(AppSettings.Environment.ForeColour)
        Me.BackColor = vBackColor
        Me.lnkWeb.BackColor = vBackColor


        lnkWeb.LinkColor = vForeColor
        LabelCopyright.ForeColor = vForeColor
        LabelNet.ForeColor = vForeColor
        LabelProductName.ForeColor = vForeColor
        LabelVersion.ForeColor = vForeColor
        OKButton.ForeColor = vForeColor
    End Sub

End Class
