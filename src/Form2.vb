Imports System.Text
Imports System.IO

Public Class Form2

#Region "おしらせ"

    ''' <summary>
    ''' Fetching on Shown rather than Load lets the form appear before the blocking download starts.
    ''' </summary>
    Private Sub Form2_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        oshirase()
    End Sub

    Private Sub oshirase()
        Dim webFolder As String = "http://notice.example/applinet2/"
        Dim buf As String
        Dim fs As StreamReader
        Dim webFILE As String = ""
        Dim CntDL = 0

        ' Form1.watashi picks which remote notice file is fetched; 0 and 1 each map to their own
        ' path.
        If Form1.watashi = 0 Then
            webFILE = "customer/oshirase/oshirase_ALL.rtf"
        End If
        If Form1.watashi = 1 Then
            webFILE = "customer/oshirase/oshirase_Web.rtf"
        End If
        Dim path As String
        buf = ""

        ' The notice is staged as a desktop file, read, then deleted.
        path = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) & "\oshirase.rtf"

        Label2.Visible = False
        Label3.Visible = False

        If File.Exists(path) Then
            File.Delete(path)
        End If

        ' Each attempt waits up to 10000 ms; a failure bumps CntDL and jumps to l_DL, which
        ' repeats the loop, so ten retries follow the first try and the eleventh failure shows the
        ' fallback text and leaves.
        Do
            Try
                My.Computer.Network.DownloadFile( _
                       webFolder & webFILE, _
                       path, _
                       "", _
                       "", _
                       False, 10000, True)

            Catch ex As Exception
                CntDL = CntDL + 1
                If CntDL < 11 Then
                    GoTo l_DL
                Else
                    RichTextBox1.Text = "お知らせはありません"
                    Application.DoEvents()
                    Exit Sub
                End If
            End Try
            Exit Do
l_DL:
        Loop

        'ファイルを開く
        fs = New StreamReader( _
            path, _
            System.Text.Encoding.GetEncoding(932))

        ' The file is decoded as code page 932 (Shift-JIS) into one string of RTF markup.
        buf = fs.ReadToEnd

        '閉じる
        fs.Close()

        If path <> "" Then
            File.Delete(path)
        End If
        AppendRtfToRichTextBox(RichTextBox1, buf)
        RichTextBox1.SelectionStart = 1
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Moving the caret to the end, then setting SelectedRtf, inserts the RTF there instead of
    ''' replacing the contents.
    ''' </summary>
    Public Shared Sub AppendRtfToRichTextBox(rtb As RichTextBox, rtfText As String)
        rtb.SelectionStart = rtb.TextLength
        rtb.SelectedRtf = rtfText
    End Sub
#End Region

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Visible = False

    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' The slider value is a percent: 150 gives a zoom factor of 1.5.
        RichTextBox1.ZoomFactor = TrackBar1.Value / 100
    End Sub
End Class
