Imports System.IO
Imports System.Reflection

''' <summary>
''' One run of the program for a test: a feeder folder of its own, the main form started as the
''' program's start does, the stand-in's print-out, and a timer that answers each modal dialog
''' (message boxes included) with what Answer returns for it.
''' </summary>
Public Class Session
    Implements IDisposable

    Public ReadOnly Feed As String = Path.Combine(Path.GetTempPath(), "feed-" & Guid.NewGuid().ToString("N"))
    Public Form As TMS_SampleForm
    ''' <summary>"caption: text" of each message box answered, in order.</summary>
    Public ReadOnly Seen As New List(Of String)
    ''' <summary>Acts on an open dialog and returns the result to close it with (None: it closed itself).</summary>
    Public Answer As Func(Of Form, DialogResult) = Function(d) DialogResult.OK

    Private ReadOnly m_text As New StringWriter
    Private ReadOnly m_out As TextWriter = TextWriter.Synchronized(m_text)
    Private ReadOnly m_stdout As TextWriter = Console.Out
    Private ReadOnly m_timer As New Timer With {.Interval = 50}
    Private ReadOnly m_answered As New HashSet(Of Form)

    Public Sub New(Optional ByVal bScanner As Boolean = True, Optional ByVal bUV As Boolean = True)
        Directory.CreateDirectory(Feed)
        Environment.SetEnvironmentVariable("SCANNER_FEED", If(bScanner, Feed, Path.Combine(Feed, "none")))
        Environment.SetEnvironmentVariable("SCANNER_UV", If(bUV, "1", "0"))
        Environment.CurrentDirectory = Feed
        Console.SetOut(m_out)
        AddHandler m_timer.Tick, AddressOf AnswerDialogs
        m_timer.Start()
    End Sub

    Public Function Start() As TMS_SampleForm
        Form = New TMS_SampleForm
        Form.Show()
        Pump()
        Return Form
    End Function

    Public ReadOnly Property PrintOut As String
        Get
            SyncLock m_out
                Return m_text.ToString()
            End SyncLock
        End Get
    End Property

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each d As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If d.Modal AndAlso d.Visible AndAlso m_answered.Add(d) Then
                Dim text As FieldInfo = d.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If text IsNot Nothing Then
                    Seen.Add(d.Text & ": " & CStr(text.GetValue(d)))
                End If
                Dim result As DialogResult = Answer(d)
                If result <> DialogResult.None Then
                    d.DialogResult = result
                End If
            End If
        Next
    End Sub

    ''' <summary>Clicks a button as its Click would, also while a modal dialog has the input.</summary>
    Public Shared Sub Click(ByVal owner As Control, ByVal name As String)
        GetType(Button).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(Of Button)(owner, name), {EventArgs.Empty})
    End Sub

    Public Sub Click(ByVal name As String)
        Click(Form, name)
    End Sub

    Public Shared Function Find(Of T As Control)(ByVal owner As Control, ByVal name As String) As T
        Return DirectCast(owner.Controls.Find(name, True).Single(), T)
    End Function

    Public Function Find(Of T As Control)(ByVal name As String) As T
        Return Find(Of T)(Form, name)
    End Function

    Public Function Field(Of T)(ByVal name As String) As T
        Return DirectCast(GetType(TMS_SampleForm).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form), T)
    End Function

    ''' <summary>Opens the Configuration dialog, lets setup change it and closes it with the button named.</summary>
    Public Sub Configure(ByVal setup As Action(Of Form), Optional ByVal button As String = "btnOK")
        Dim previous As Func(Of Form, DialogResult) = Answer
        Answer = Function(d)
                     setup(d)
                     Click(d, button)
                     Return DialogResult.None
                 End Function
        Click("btnConfig")
        Answer = previous
    End Sub

    ''' <summary>Pumps messages until cond holds; fails after the time limit.</summary>
    Public Shared Sub WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim limit As DateTime = DateTime.Now.AddSeconds(seconds)
        Do Until cond()
            Assert.True(DateTime.Now < limit, "timed out")
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Shared Sub Pump()
        For i As Integer = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Next
    End Sub

    ''' <summary>Waits until the scanner is idle again, then lets the posted display work run.</summary>
    Public Sub WaitIdle()
        Dim driver As CApp = Field(Of CApp)("m_objDriverControl")
        WaitFor(Function()
                    Dim status As ASB
                    driver.GetDeviceStatus(status)
                    Return status = ASB.ASB_SCAN_READY
                End Function)
        Pump()
    End Sub

    Public Sub Scan()
        Click("btnScan")
        WaitIdle()
    End Sub

    ''' <summary>Writes a check of 6 x 2.75 inches at 300 dpi into the feeder, with its MICR line if given.</summary>
    Public Sub AddDocument(ByVal name As String, Optional ByVal micr As String = Nothing, Optional ByVal background As KnownColor = KnownColor.Gainsboro)
        Using page As New Bitmap(1800, 825)
            Using g As Graphics = Graphics.FromImage(page)
                g.Clear(Color.FromKnownColor(background))
                g.DrawRectangle(New Pen(Color.Black, 6), 40, 40, 1720, 745)
                g.DrawString(name, New Font(FontFamily.GenericSansSerif, 40), Brushes.Black, 100, 100)
            End Using
            page.Save(Path.Combine(Feed, name & ".png"))
        End Using
        If micr IsNot Nothing Then
            File.WriteAllText(Path.Combine(Feed, name & ".micr.txt"), micr)
        End If
    End Sub

    Public Shared Function DarkPixels(ByVal image As Image) As Integer
        Dim bmp As New Bitmap(image)
        Dim count As Integer = 0
        For y As Integer = 0 To bmp.Height - 1
            For x As Integer = 0 To bmp.Width - 1
                If bmp.GetPixel(x, y).GetBrightness() < 0.5 Then count += 1
            Next
        Next
        Return count
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        m_timer.Stop()
        If Form IsNot Nothing AndAlso Not Form.IsDisposed Then
            Form.Dispose()
        End If
        Console.SetOut(m_stdout)
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(Feed, True)
    End Sub
End Class
