Imports System.IO
Imports System.Windows.Forms

' Drives the program's main window against the stand-in domain controller (stubs/ldap).
Public Class LookupTests
    Implements IDisposable

    Const Domain As String = "ldap://127.0.0.1:10389/dc=example,dc=com"
    Const Alice As String = "uid=alice,ou=Users,dc=example,dc=com"
    Private ReadOnly form As frmLookupTest

    ' The program as it starts: My.MyApplication names the main window.
    Private Class Program
        Inherits Global.AdLookupTester.My.MyApplication
        Function MainWindow() As frmLookupTest
            ' OnCreateMainForm assigns MainForm, so it must run before MainForm is read or Nothing
            ' comes back.
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    Public Sub New()
        ' Showing the form and pumping the message queue lets its load-time setup fill the
        ' controls before any test reads them, and xUnit builds a fresh instance, and so a fresh
        ' window, for each test.
        form = New Program().MainWindow()
        form.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ''' <summary>
    ''' Search fills every input, including the credentials, so nothing left over from an earlier
    ''' call carries into the next one. It clicks Search and returns whatever the result box holds
    ''' afterwards.
    ''' </summary>
    Private Function Search(field As String, value As String, Optional auth As String = "Secure",
                            Optional user As String = "", Optional pwd As String = "") As String
        form.txtSearchField.Text = field
        form.txtSearchValue.Text = value
        form.cboAuth.Text = auth
        form.txtUID.Text = user
        form.txtPwd.Text = pwd
        form.btnSearch.PerformClick()
        Return form.txtResult.Text
    End Function

    <Fact>
    Public Sub StartShowsDomainAndSecure()
        Assert.Equal(Domain, form.txtContainer.Text)
        ' Assert.Equal compares the sequences in order, so the combo box must list these names in
        ' exactly this order.
        Assert.Equal({"Anonymous", "Delegation", "FastBind", "None", "ReadonlyServer", "Secure",
                      "SecureSocketsLayer", "ServerBinding"}, form.cboAuth.Items.Cast(Of String)())
        Assert.Equal("Secure", form.cboAuth.Text)
    End Sub

    <Fact>
    Public Sub SearchCountsMatchesAndShowsFirst()
        Dim r = Search("mail", "alice@example.com")
        Assert.Contains("query returned 1 results", r)
        Assert.Contains("results[0].ADsPath = ldap://127.0.0.1:10389/" & Alice, r)
        ' The surname filter matches two entries, unlike the single mail match above.
        Assert.Contains("query returned 2 results", Search("sn", "Smith"))
    End Sub

    <Fact>
    Public Sub MissingContainerShowsServerError()
        form.txtContainer.Text = "ldap://127.0.0.1:10389/ou=Nobody,dc=example,dc=com"
        Dim r = Search("mail", "alice@example.com")
        ' Even when the container does not exist, the filter line is still written, and the
        ' server's error text follows it on the next line instead of a count.
        Assert.Matches("search filter = \(mail=alice@example\.com\)\r?\n.*No Such Object", r)
        Assert.DoesNotContain("query returned", r)
    End Sub

    <Fact>
    Public Sub CredentialsApplyOnlyWithSecure()
        ' Under Secure the typed username and password are sent, so a wrong password is rejected
        ' and no count appears.
        Dim r = Search("mail", "alice@example.com", "Secure", Alice, "wrong")
        Assert.Contains("Supplying username and password", r)
        Assert.Contains("Invalid Credentials", r)
        Assert.DoesNotContain("query returned", r)
        Assert.Contains("query returned 1 results", Search("mail", "alice@example.com", "Secure", Alice, "alice-pw"))
        ' Under Anonymous the credentials are not sent, so the same wrong password still yields
        ' one match.
        r = Search("mail", "alice@example.com", "Anonymous", Alice, "wrong")
        Assert.DoesNotContain("Supplying", r)
        Assert.Contains("query returned 1 results", r)
    End Sub

    <Fact>
    Public Sub LogKeepsEveryRunAndScreenTheLast()
        Dim log = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "LookupTest.log")
        ' Deleting the log first means it holds only this test's two runs.
        File.Delete(log)
        Search("mail", "alice@example.com")
        Dim r = Search("mail", "bob@example.com")
        Dim lines = File.ReadAllLines(log)
        ' Each run writes one line of twenty asterisks, so two searches give two such lines.
        Assert.Equal(2, lines.Count(Function(l) l = New String("*"c, 20)))
        Assert.Contains("search filter = (mail=alice@example.com)", lines)
        Assert.Contains("search filter = (mail=bob@example.com)", lines)
        ' The screen is replaced on each run, so only the second search shows.
        Assert.DoesNotContain("alice", r)
        Assert.Contains("bob@example.com", r)
    End Sub
End Class
