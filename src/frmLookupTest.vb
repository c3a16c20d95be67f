' A form for testing directory lookups. On load it fills the container path from the current
' domain, or from the base entry of the default directory when no search root is bound, and lists
' the authentication types. A search builds a DirectoryEntry from that path and the chosen type,
' searches its subtree with a single equality filter, and reports the result count and the first
' path. Each step is echoed to the results box and appended to LookupTest.log beside the
' executable.
Imports System.IO

Public Class frmLookupTest

    Private Sub frmLookupTest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sContainer As String = ""
        Dim s As DirectoryServices.DirectorySearcher
        ' find name of current domain
        s = New DirectoryServices.DirectorySearcher()
        If s.SearchRoot Is Nothing Then
            ' Mono binds no domain here: read it from its default entry (the configured server)
            s.SearchRoot = New DirectoryServices.DirectoryEntry
            ' Base scope makes FindOne return the root entry itself, so its Path becomes the
            ' container shown.
            s.SearchScope = DirectoryServices.SearchScope.Base
            sContainer = s.FindOne.Path
        Else
            sContainer = s.SearchRoot.Path
        End If
        txtContainer.Text = sContainer
        ' load list of Authentication Types
        With cboAuth
            With .Items
                .Clear()
                .Add("Anonymous")
                .Add("Delegation")
                .Add("FastBind")
                .Add("None")
                .Add("ReadonlyServer")
                .Add("Secure")
                .Add("SecureSocketsLayer")
                .Add("ServerBinding")
            End With
            ' Index 5 is "Secure" in the list just built, so it is the default; reordering the
            ' list changes the default.
            .SelectedIndex = 5
        End With
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            Dim r As DirectoryServices.SearchResultCollection = Nothing
            Dim de As DirectoryServices.DirectoryEntry
            Dim ds As DirectoryServices.DirectorySearcher

            ' Init True clears the results box and writes a line of 20 asterisks to the log; the
            ' message is ignored.
            LogTrace("", True)
            ' build DirectoryEntry object (used as SearchRoot in the DirectorySearcher)
            de = New DirectoryServices.DirectoryEntry
            With de
                .Path = txtContainer.Text
                LogTrace("querying " & .Path & " using " _
                        & cboAuth.Text & " authentication")
                ' set authentication type
                Select Case cboAuth.Text
                    Case "Anonymous"
                        .AuthenticationType =
                            DirectoryServices.AuthenticationTypes.Anonymous
                    Case "Delegation"
                        .AuthenticationType =
                            DirectoryServices.AuthenticationTypes.Delegation
                    Case "FastBind"
                        .AuthenticationType =
                            DirectoryServices.AuthenticationTypes.FastBind
                    Case "None"
                        .AuthenticationType =
                            DirectoryServices.AuthenticationTypes.None
                    Case "ReadonlyServer"
                        .AuthenticationType =
                            DirectoryServices.AuthenticationTypes.ReadonlyServer
                    Case "Secure"
                        .AuthenticationType =
                            DirectoryServices.AuthenticationTypes.Secure
                        ' Only the Secure case sets credentials; with a blank user name, or with
                        ' any other type, Username and Password stay unset.
                        If Len(txtUID.Text) > 0 Then
                            ' supply alternate username and password...
                            LogTrace("Supplying username and password")
                            .Username = txtUID.Text
                            .Password = txtPwd.Text
                        End If
                    Case "SecureSocketsLayer"
                        ' The "SecureSocketsLayer" entry maps to the Encryption flag rather than
                        ' to an enum member of the same name.
                        .AuthenticationType =
                            DirectoryServices.AuthenticationTypes.Encryption

                    Case "ServerBinding"
                        .AuthenticationType =
                            DirectoryServices.AuthenticationTypes.ServerBind
                End Select
            End With
            ' build Searcher
            ds = New DirectoryServices.DirectorySearcher
            ' The filter is a single equality test built from the two text boxes, e.g. field "cn"
            ' and value "Test" give "(cn=Test)".
            With ds
                .SearchRoot = de
                ' build search filter
                .Filter = String.Format("({0}={1})", _
                    txtSearchField.Text, txtSearchValue.Text)
                LogTrace("search filter = " & .Filter)
                ' use Subtree searching...
                .SearchScope = DirectoryServices.SearchScope.Subtree
            End With
            ' The inner Try lets Finally dispose the results, searcher and entry even when FindAll
            ' fails; the outer Catch logs failures from building the entry or the searcher.
            Try
                ' perform query
                r = ds.FindAll()
                LogTrace("query returned " & r.Count & " results")
                If r.Count > 0 Then
                    ' Only the first result's path is logged, to keep the trace short when many
                    ' entries match.
                    LogTrace("results[0].ADsPath = " & r.Item(0).Path)
                End If
            Catch x As Exception
                LogTrace(x.ToString)
            Finally
                ' release the directory resources of this search
                If r IsNot Nothing Then r.Dispose()
                ds.Dispose()
                de.Dispose()
            End Try
        Catch x As Exception
            LogTrace(x.ToString)
        End Try
    End Sub

    Private Sub LogTrace(ByVal msg As String, Optional ByVal Init As Boolean = False)

        ' get name of .log file, same as EXE
        Dim s As String = Application.ExecutablePath
        ' The executable's file name is swapped for the log name, e.g. C:\app\Lookup.exe becomes
        ' C:\app\LookupTest.log.
        s = s.Replace(IO.Path.GetFileName(s), "LookupTest.log")
        Dim swLog As StreamWriter
        ' Appending keeps earlier traces; the asterisk line written by each new search separates
        ' them.
        If File.Exists(s) Then
            ' file already exists, append to it
            swLog = File.AppendText(s)
        Else
            ' create the file initially
            swLog = File.CreateText(s)
        End If
        ' Errors while writing are swallowed, so the file is still closed below and the form keeps
        ' running.
        Try
            If Init Then
                ' clear existing text
                txtResult.Text = ""
                swLog.WriteLine(New String("*", 20))
            Else
                ' append new message
                txtResult.Text &= msg & Environment.NewLine
                swLog.WriteLine(msg)
            End If
        Catch x As Exception

        End Try

        ' close file
        swLog.Close()
    End Sub


End Class
