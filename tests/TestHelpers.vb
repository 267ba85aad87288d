Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: feed files in a temporary folder, a settings screen pointed at them, and
''' ways to answer a message box, reach non-public handlers and see what the browser was given.
''' </summary>
Public MustInherit Class TestHelpers
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "lednews-" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly FeedA As String = Path.Combine(Folder, "a.xml")
    Protected ReadOnly FeedB As String = Path.Combine(Folder, "b.xml")

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        WriteFeed(FeedA, {"A1", "http://news.example/a1", "説明1"}, {"A2", "ftp://news.example/a2", Nothing})
        WriteFeed(FeedB, {"B1", "https://news.example/b1", "説明ー2"})
    End Sub

    ''' <summary>Writes an RSS 2.0 file; each item is title, link and description (or Nothing).</summary>
    Protected Shared Sub WriteFeed(file As String, ParamArray items()() As String)
        Dim feed = <rss version="2.0"><channel><title>Channel</title><link>http://news.example/</link>
                       <%= From item In items Select <item><title><%= item(0) %></title><link><%= item(1) %></link>
                                                        <%= If(item(2) Is Nothing, Nothing, <description><%= item(2) %></description>) %></item> %>
                   </channel></rss>
        feed.Save(file)
    End Sub

    ''' <summary>
    ''' Saves the default settings with NHKニュース and Yahoo!主要 checked, changed by choose. From
    ''' here on, each message box is closed and kept for MessageOf; one that no test asked for
    ''' fails the test.
    ''' </summary>
    Protected Sub SaveSettings(Optional choose As Action = Nothing)
        My.Settings.Reset()
        My.Settings.show_nhk1 = True
        My.Settings.show_yahoo1 = True
        If choose IsNot Nothing Then choose()
        My.Settings.Save()
        boxCloser.Start()
    End Sub

    ''' <summary>Saves the settings, then starts a settings screen whose two rows read FeedA and FeedB.</summary>
    Protected Function OpenSetting(Optional choose As Action = Nothing) As FormSetting
        SaveSettings(choose)
        Dim form As New FormSetting()
        Rows(form)(0)("url") = FeedA
        Rows(form)(8)("url") = FeedB
        form.Show()
        Return form
    End Function

    ''' <summary>The rows of the settings screen's feed table.</summary>
    Protected Shared Function Rows(form As FormSetting) As DataRowCollection
        Return CType(form.DgvRss.DataSource, DataTable).Rows
    End Function

    ''' <summary>Presses 表示 and returns the ticker it opened, its timer stopped.</summary>
    Protected Shared Function ShowTicker(form As FormSetting) As Form
        form.BtnShow.PerformClick()
        Dim ticker = form.OwnedForms.Single()
        CType(ticker.GetType().GetProperty("Timer", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(ticker), Timer).Enabled = False
        Return ticker
    End Function

    ''' <summary>Calls a non-public method: a control's OnMouseDown, a form's Timer_Tick.</summary>
    Protected Shared Sub InvokeNonPublic(target As Object, name As String, ParamArray args() As Object)
        target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Sub

    Private ReadOnly messages As New List(Of String)
    Private WithEvents boxCloser As New Timer With {.Interval = 50}

    ''' <summary>Closes an open message box. Mono's keeps its text in the field msgbox_text.</summary>
    Private Sub boxCloser_Tick(sender As Object, e As EventArgs) Handles boxCloser.Tick
        Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
        If box Is Nothing Then Return
        messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
        box.Close()
    End Sub

    ''' <summary>Runs action and returns the text of the message box it showed, or Nothing.</summary>
    Protected Function MessageOf(action As Action) As String
        action()
        Dim text = messages.SingleOrDefault()
        messages.Clear()
        Return text
    End Function

    ''' <summary>
    ''' Runs action and returns the URLs, of those given, that it opened in the browser. Debian's
    ''' Mono 6.8 starts a URL as a program at that path under the working folder, so a script
    ''' there records it.
    ''' </summary>
    Protected Function OpenedUrls(urls As String(), action As Action) As String
        Dim log = Path.Combine(Folder, "opened.log")
        File.Delete(log)
        For Each url In urls
            Dim script = Path.Combine(Folder, url)
            Directory.CreateDirectory(Path.GetDirectoryName(script))
            File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""${0#" & Folder & "/}"" >> " & log & vbLf)
            Process.Start("chmod", "+x """ & script & """").WaitForExit()
        Next
        Dim before = Environment.CurrentDirectory
        Environment.CurrentDirectory = Folder
        Try
            Assert.Null(MessageOf(action))
        Finally
            Environment.CurrentDirectory = before
        End Try
        For wait = 1 To 20
            If File.Exists(log) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return If(File.Exists(log), File.ReadAllText(log).Trim(), "")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        boxCloser.Dispose()
        For Each form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Dispose()
        Next
        Directory.Delete(Folder, True)
        Assert.Empty(messages)
    End Sub
End Class
