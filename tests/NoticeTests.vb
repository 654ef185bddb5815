''' <summary>
''' Each of these tests drives the real windows and checks what the user would see. SetUp opens a
''' new Form1, a test clicks its buttons, and OpenNotice waits until Form2's RichTextBox1 has text
''' before the test asserts on it. TearDown closes every open form, so each test starts with no
''' Form2 open. WinForms controls need the STA apartment.
''' </summary>
<TestFixture(), Apartment(System.Threading.ApartmentState.STA)> _
Public Class NoticeTests

    Private main As Form1

    <SetUp()> _
    Public Sub OpenMainWindow()
        main = New Form1()
        main.Show()
    End Sub

    <TearDown()> _
    Public Sub CloseWindows()
        ' ToList takes a copy first, because closing a form removes it from OpenForms while the
        ' loop runs.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
    End Sub

    Private Shared Function Find(ByVal parent As Control, ByVal name As String) As Control
        ' The search includes nested controls, and index 0 throws if no control has that name,
        ' which fails the test.
        Return parent.Controls.Find(name, True)(0)
    End Function

    ' Clicks a main window button and returns the notice window once its text has arrived.
    Private Function OpenNotice(ByVal button As String) As Form2
        CType(Find(main, button), Button).PerformClick()
        ' Single throws if no Form2 is open, or if more than one is.
        Dim notice As Form2 = Application.OpenForms.OfType(Of Form2)().Single()
        Dim until As Date = Now.AddSeconds(30)
        ' DoEvents keeps the message loop running so Form2 can fill in its text. After 30 seconds
        ' the loop gives up and returns the window even if its text is still empty.
        Do While Find(notice, "RichTextBox1").Text = "" AndAlso Now < until
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        Loop
        Return notice
    End Function

    ' Moves the zoom bar as a user's drag does: sets its value and raises Scroll.
    Private Shared Sub ScrollTo(ByVal bar As TrackBar, ByVal value As Integer)
        bar.Value = value
        ' Setting Value does not raise Scroll, so the protected OnScroll is called through
        ' reflection.
        GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(bar, New Object() {EventArgs.Empty})
    End Sub

    <Test()> _
    Public Sub MainWindowButtonsChooseTheNoticesAndOpenTheNoticeWindow()
        ' The first window is closed so that only one Form2 is open when Single runs again.
        OpenNotice("Button2").Close()
        Assert.AreEqual(1, Form1.watashi)
        OpenNotice("Button1")
        Assert.AreEqual(0, Form1.watashi)
    End Sub

    <Test()> _
    Public Sub NoticeWindowShowsTheNoticeForAllOrForWebCustomers()
        Dim notice As Form2 = OpenNotice("Button1")
        StringAssert.Contains("12月30日から1月3日までお休みします。", Find(notice, "RichTextBox1").Text)
        notice.Close()
        StringAssert.Contains("Web注文は毎日受け付けています。", Find(OpenNotice("Button2"), "RichTextBox1").Text)
    End Sub

    <Test()> _
    Public Sub NoticeWindowSaysThereIsNoNoticeWhenTheServerIsOutOfReach()
        Dim proxy As System.Net.IWebProxy = System.Net.WebRequest.DefaultWebProxy
        ' Port 9 on loopback is expected to refuse the connection, so every request through this
        ' proxy fails.
        System.Net.WebRequest.DefaultWebProxy = New System.Net.WebProxy("http://127.0.0.1:9")
        Try
            Assert.AreEqual("お知らせはありません", Find(OpenNotice("Button1"), "RichTextBox1").Text)
        Finally
            ' The default proxy is shared by the whole process, so it is put back even if the
            ' assertion fails.
            System.Net.WebRequest.DefaultWebProxy = proxy
        End Try
    End Sub

    <Test()> _
    Public Sub ZoomBarZoomsAndBackClosesTheNoticeWindow()
        Dim notice As Form2 = OpenNotice("Button1")
        Dim bar As TrackBar = CType(Find(notice, "TrackBar1"), TrackBar)
        Dim text As RichTextBox = CType(Find(notice, "RichTextBox1"), RichTextBox)
        ScrollTo(bar, 150)
        ' A bar value of 150 is expected to give a zoom of 1.5, that is, the value divided by 100.
        Assert.AreEqual(1.5F, text.ZoomFactor)
        ScrollTo(bar, bar.Minimum)
        ' A RichTextBox zoom factor must stay above 1/64, so the lowest bar value must still give
        ' a valid zoom.
        Assert.Greater(text.ZoomFactor, 1.0F / 64)
        CType(Find(notice, "Button1"), Button).PerformClick()
        Assert.IsTrue(notice.IsDisposed)
    End Sub
End Class
