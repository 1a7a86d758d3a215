''' <summary>003_Register: the registration form, always started here in the trial state.</summary>
Public Class RegisterTests

    <Fact>
    Public Sub StartsInTheTrialViewWithoutAValidLicence()
        Dim folder As String = WorkFolder()
        ' First no license.txt, then one that holds a wrong key.
        For Each licence As String In {Nothing, "not the key"}
            ' On the first pass the fresh folder has no license.txt; on the second a wrong key is
            ' written before the form is made.
            If licence IsNot Nothing Then File.WriteAllText(Path.Combine(folder, "license.txt"), licence)
            ' A new form each pass, so each starts with that pass's licence file already in place.
            Using form As New Register.Register
                form.Show()
                Assert.Equal("ABC Fun - Trial Version", form.Text)
                Assert.StartsWith("This is a trial version of the software.", form.lblMain.Text)
                ' And evaluates all three, so every one of them must be visible.
                Assert.True(form.txtSerialNumber.Visible And form.btnRegister.Visible And form.lblBuy.Visible)
                ' The web label stays hidden in the trial view.
                Assert.False(form.lblWeb.Visible)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub RegisterWithAWrongKeySaysSoAndWritesNothing()
        Dim folder As String = WorkFolder()
        Using answers As New Answers({"OK"}), form As New Register.Register
            form.Show()
            form.txtSerialNumber.Text = "not the key"
            form.btnRegister.PerformClick()
            Assert.Contains(": This is not a valid activation key.", Assert.Single(answers.Messages))
            ' A wrong key writes no license.txt, and the form stays open for another try.
            Assert.False(File.Exists(Path.Combine(folder, "license.txt")))
            Assert.True(form.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub HowToBuyOpensTheShopOrSaysWhereItIs()
        WorkFolder()
        Using answers As New Answers({"OK"}), form As New Register.Register
            form.Show()
            ' The protected handler is called with the first link, as a click on How to buy would.
            Raise(form.lblBuy, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(form.lblBuy.Links(0)))
            ' Process.Start of a URL always fails under Mono 6.8.
            Assert.Equal("Error: Unable to open website. Please browse to http://www.softwareshop.example/Home/Buy.", Assert.Single(answers.Messages))
        End Using
    End Sub
End Class
