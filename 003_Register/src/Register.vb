''' <summary>
''' Shows whether the program is registered and lets the user activate it. On load, CheckLicense
''' compares license.txt in the current directory with SerialNo and switches the form between its
''' registered and trial layouts. btnRegister_Click writes that same constant to the file when the
''' typed key matches, so the next load shows the registered layout. The two link labels open web
''' pages in the default browser.
''' </summary>
Public Class Register

    Private Const PayPalURL As String = "http://www.softwareshop.example/Home/Buy"
    Private Const GoogleURL As String = "http://www.softwareshop.example"
    ''' <summary>
    ''' The one key accepted both from license.txt and from txtSerialNumber.
    ''' </summary>
    Private Const SerialNo As String = "f43oiu4hp2oi4ufhj!!@#@R FEFF#$@"
    Private Sub CheckLicense()
        Try
            ' Trim lets a file with a trailing newline or spaces still match. A missing or
            ' unreadable file throws and lands in the Catch branch.
            If My.Computer.FileSystem.ReadAllText(My.Computer.FileSystem.CurrentDirectory + "\license.txt").Trim() = SerialNo Then
                Me.Text = "ABC Fun - Registered Version"
                btnRegister.Visible = False
                txtSerialNumber.Visible = False
                lblBuy.Visible = False
                lblMain.Text = "Your software is already registered. You may find more information and content on our website."
            Else
                Me.Text = "ABC Fun - Trial Version"
                lblMain.Text = "This is a trial version of the software. To register enter the activation key below and click the Register button. To buy the software click on the ""How to buy"" link below. The software costs $2.99 (US), or you can even get it for free with TrialPay. "

                ' lblWeb stays visible only in the registered layout.
                lblWeb.Visible = False
            End If
        Catch
            ' Any failure to read the file is handled as an unregistered copy, with the same trial
            ' layout as the Else branch.
            Me.Text = "ABC Fun - Trial Version"
            lblMain.Text = "This is a trial version of the software. To register enter the activation key below and click the Register button. To buy the software click on the ""How to buy"" link below. The software costs $2.99 (US), or you can even get it for free with TrialPay."
            lblWeb.Visible = False
        End Try

    End Sub

    Private Sub Register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckLicense()
    End Sub

    Private Sub lblWeb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblWeb.LinkClicked
        Try
            lblWeb.LinkVisited = True
            System.Diagnostics.Process.Start(GoogleURL)
        Catch ex As Exception
            MessageBox.Show("Unable to open website.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub lblBuy_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblBuy.LinkClicked
        Try
            lblBuy.LinkVisited = True
            System.Diagnostics.Process.Start(PayPalURL)
        Catch ex As Exception
            MessageBox.Show("Unable to open website. Please browse to http://www.softwareshop.example/Home/Buy.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub


    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        ' Unlike the file check, the typed text is compared untrimmed, so surrounding spaces make
        ' it fail.
        If Not txtSerialNumber.Text = SerialNo Then
            MsgBox("This is not a valid activation key. Please try again. To buy the software click on the ""How to buy"" link.", MsgBoxStyle.Exclamation)
        Else
            ' False overwrites any existing file rather than appending, so it holds exactly the
            ' key that CheckLicense expects.
            My.Computer.FileSystem.WriteAllText(My.Computer.FileSystem.CurrentDirectory + "\license.txt", SerialNo, False)
            MsgBox("Thank you for registering.", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

End Class
