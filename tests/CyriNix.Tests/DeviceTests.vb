Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json
Imports SharedClass

''' <summary>
''' The page devices in run mode: the MQTT client control against Debian's mosquitto, started for
''' each test on a free port with a password file, and the keyboard-wedge barcode scanner.
''' </summary>
Public Class DeviceTests

    ''' <summary>Leaves a page with no device, so no client keeps retrying and no keys are caught.</summary>
    <TearDown>
    Public Sub DrawPlainPage()
        StartPage(New Class1.Form With {.name = "Plain"})
    End Sub

    ''' <summary>Signs in and starts the program in run mode on these pages, the first one drawn.</summary>
    Private Shared Sub StartPage(ParamArray Pages As Class1.Form())
        Dim Forms As New Class1.Forms
        Forms.forms.AddRange(Pages)
        Harness.Start(JsonConvert.SerializeObject(Forms))
        If Harness.Form1.DesignModeToolStripMenuItem.Checked Then Harness.Form1.RunModeToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>mosquitto on 127.0.0.1 with the user plant / s3cret; Log is what it has logged.</summary>
    Private Class Broker
        Implements IDisposable
        Public ReadOnly Port As Integer
        Private ReadOnly Output As New StringBuilder
        Private ReadOnly Server As Process

        Sub New(Optional Port As Integer = 0)
            Me.Port = If(Port = 0, Harness.FreePort(), Port)
            Dim Folder As String = Path.Combine(Harness.Folder, "broker" & Me.Port)
            Directory.CreateDirectory(Folder)
            Process.Start("mosquitto_passwd", "-c -b """ & Folder & "/passwd"" plant s3cret").WaitForExit()
            File.WriteAllText(Folder & "/mosquitto.conf", "listener " & Me.Port & " 127.0.0.1" & vbLf & "allow_anonymous false" & vbLf & "log_type all" & vbLf &
                              "password_file " & Folder & "/passwd" & vbLf & "user " & Environment.UserName & vbLf)
            Server = Process.Start(New ProcessStartInfo("/usr/sbin/mosquitto", "-c """ & Folder & "/mosquitto.conf""") With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
            AddHandler Server.ErrorDataReceived, Sub(s, e)
                                                     SyncLock Output
                                                         Output.AppendLine(e.Data)
                                                     End SyncLock
                                                 End Sub
            Server.BeginErrorReadLine()
            WaitFor(Function() Log.Contains("listen socket on port " & Me.Port))
        End Sub

        ReadOnly Property Log As String
            Get
                SyncLock Output
                    Return Output.ToString()
                End SyncLock
            End Get
        End Property

        Sub Publish(Topic As String, Message As String)
            Process.Start("mosquitto_pub", "-h 127.0.0.1 -p " & Port & " -u plant -P s3cret -t " & Topic & " -m """ & Message & """").WaitForExit()
        End Sub

        Sub Dispose() Implements IDisposable.Dispose
            Server.Kill()
        End Sub
    End Class

    ''' <summary>Runs the window's messages and timers until Condition holds.</summary>
    Private Shared Sub WaitFor(Condition As Func(Of Boolean), Optional Seconds As Integer = 15)
        Dim Until As Date = Now.AddSeconds(Seconds)
        Do Until Condition()
            If Now > Until Then Assert.Fail("timed out")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' A page with an MQTT client, its password stored encrypted with the API token (the client
    ''' decrypts it so), and one control of each kind the client fills, under topic plant.
    ''' </summary>
    Private Shared Function SensorPage(Server As String, Optional Name As String = "Sensors", Optional Client As String = "MQTTClient1") As Class1.Form
        Dim Page As New Class1.Form With {.name = Name}
        Page.formControls.Add(New Class1.FormControl With {.Name = Client, .Type = "MQTTClient", .server = Server, .LoginUser = "plant",
                              .LoginPassword = Harness.Form1.Encrypt.EncryptString("s3cret", "dev-api-token")})
        For Each c In {"TextBox1 TextBox temp", "CheckBox1 CheckBox pump", "MonthCalendar1 MonthCalendar date", "PictureBox1 PictureBox cam"}
            Dim Parts = c.Split(" "c)
            Page.formControls.Add(New Class1.FormControl With {.Name = Parts(0), .Type = Parts(1), .topic = "plant", .item = Parts(2), .visible = True, .enabled = True, .width = 200, .height = 100})
        Next
        Return Page
    End Function

    <Test>
    Public Sub PublishedValuesFillThePageAndSwitchingPageDisconnects()
        Using b As New Broker
            StartPage(SensorPage("127.0.0.1:" & b.Port), SensorPage("127.0.0.1:" & b.Port, "Line 2", "MQTTClient2"))
            Dim w = Harness.Form1
            WaitFor(Function() b.Log.Contains("Sending SUBACK to MQTTClient1"))
            Dim Picture As String = Path.Combine(Harness.Folder, "cam.png")
            Using Image As New Bitmap(4, 3)
                Image.Save(Picture, Imaging.ImageFormat.Png)
            End Using
            b.Publish("plant/temp", "21.5 C")
            b.Publish("plant/pump", "true")
            b.Publish("plant/date", "2026-03-14")
            b.Publish("plant/cam", Picture)
            WaitFor(Function() w.GetControlPictureBox("PictureBox1").Image IsNot Nothing)
            Assert.AreEqual("21.5 C", w.GetControl("TextBox1").Text)
            Assert.IsTrue(w.GetControlCheckBox("CheckBox1").Checked)
            Assert.AreEqual(#3/14/2026#, w.GetControlMonthCalendar("MonthCalendar1").SelectionStart)
            Assert.AreEqual(4, w.GetControlPictureBox("PictureBox1").Image.Width)

            ' The next page's client signs in with its own name and credentials.
            w.SelectedForm = "Line 2"
            w.DrawForm()
            WaitFor(Function() Regex.IsMatch(b.Log, "Client MQTTClient1\S+ disconnected\."))
            WaitFor(Function() b.Log.Contains("Sending SUBACK to MQTTClient2"))
            Assert.IsFalse(b.Log.Contains("not authorised"))
        End Using
    End Sub

    <Test>
    Public Sub ValueGoesToTheControlWhoseTopicAndItemAreTheTopic()
        Using b As New Broker
            Dim Page = SensorPage("127.0.0.1:" & b.Port)
            Page.formControls.Add(New Class1.FormControl With {.Name = "TextBox2", .Type = "TextBox", .topic = "line2", .item = "temp", .visible = True, .enabled = True, .width = 200, .height = 30})
            StartPage(Page)
            Dim w = Harness.Form1
            WaitFor(Function() b.Log.Contains("Sending SUBACK to MQTTClient1"))
            b.Publish("plant/temp", "ok")
            WaitFor(Function() w.GetControl("TextBox1").Text = "ok")
            b.Publish("plant/temperature", "x")
            b.Publish("plant/temp/inside", "y")
            b.Publish("line2/temp", "7")
            WaitFor(Function() w.GetControl("TextBox2").Text = "7")
            Assert.AreEqual("ok", w.GetControl("TextBox1").Text)
            ' A check box is ticked by 1 or true in any case, and cleared by anything else.
            For Each Value In {"1", "yes", "TRUE", "0"}
                b.Publish("plant/pump", Value)
                WaitFor(Function() w.GetControlCheckBox("CheckBox1").Checked = (Value = "1" Or Value = "TRUE"))
            Next
        End Using
    End Sub

    <Test>
    Public Sub BrokerNotThereIsRetriedUntilItIs()
        Dim Port As Integer = Harness.FreePort()
        StartPage(SensorPage("127.0.0.1:" & Port))
        Dim Until As Date = Now.AddSeconds(3)
        WaitFor(Function() Now > Until)
        Assert.IsTrue(Harness.Form1.MQTTConnectTimer.Enabled)
        Using b As New Broker(Port)
            WaitFor(Function() b.Log.Contains("Sending SUBACK to MQTTClient1"))
            b.Publish("plant/temp", "late")
            WaitFor(Function() Harness.Form1.GetControl("TextBox1").Text = "late")
        End Using
    End Sub

    ''' <summary>A page with a Scanner whose script appends each scan, in brackets, to TextBox1.</summary>
    Private Shared Function ScanPage() As Class1.Form
        Dim Page As New Class1.Form With {.name = "Scan"}
        Page.formControls.Add(New Class1.FormControl With {.Name = "Scanner1", .Type = "Scanner", .OnTextChanged = "Form1.GetControl(""TextBox1"").Text &= ""["" & Form1.ScannedBarcode & ""]"""})
        Page.formControls.Add(New Class1.FormControl With {.Name = "TextBox1", .Type = "TextBox", .visible = True, .enabled = True, .width = 300, .height = 30})
        Return Page
    End Function

    ''' <summary>
    ''' One key as the framework delivers it to the window, whose KeyPreview a scanner page sets:
    ''' KeyDown, KeyPress with its character unless KeyDown suppressed it, KeyUp.
    ''' </summary>
    Private Shared Sub Keystroke(Data As Keys, Character As Char)
        Dim Down As New KeyEventArgs(Data)
        KeyEvent("OnKeyDown", Down)
        If Not Down.SuppressKeyPress Then KeyEvent("OnKeyPress", New KeyPressEventArgs(Character))
        KeyEvent("OnKeyUp", New KeyEventArgs(Data))
    End Sub

    Private Shared Sub KeyEvent(Name As String, e As EventArgs)
        GetType(CyriNix.Form1).GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Harness.Form1, {e})
    End Sub

    ''' <summary>Digits and capitals typed as a keyboard wedge sends them; Enter after them if asked.</summary>
    Private Shared Sub Wedge(Text As String, Optional Enter As Boolean = True)
        For Each c As Char In Text
            If Char.IsDigit(c) Then Keystroke(Keys.D0 + AscW(c) - AscW("0"c), c) Else Keystroke(Keys.Shift Or (Keys.A + AscW(c) - AscW("A"c)), c)
        Next
        If Enter Then Keystroke(Keys.Enter, ChrW(13))
    End Sub

    <Test>
    Public Sub ScanRunsTheScannerScript()
        ' Reached from another page, whose focused control the redraw takes away: the window
        ' takes the focus, so that the scanner's keys reach it.
        StartPage(New Class1.Form With {.name = "Plain", .formControls = ScanPage().formControls.Skip(1).ToList()}, ScanPage())
        Harness.Form1.GetControl("TextBox1").Focus()
        Harness.Form1.SelectedForm = "Scan"
        Harness.Form1.DrawForm()
        Assert.IsTrue(Harness.Form1.Focused)
        Keystroke(Keys.Control Or Keys.B, ChrW(2))
        Wedge("4006381333931")
        Assert.AreEqual("[4006381333931]", Harness.Form1.GetControl("TextBox1").Text)
        Assert.AreEqual("4006381333931", Harness.Form1.ScannedBarcode)
    End Sub

    <Test>
    Public Sub OnlyKeysAfterAPrefixAndBeforeTheTimeOutAreAScan()
        StartPage(ScanPage())
        Dim Box As Control = Harness.Form1.GetControl("TextBox1")
        Keystroke(Keys.Shift Or Keys.Oem3, "~"c)
        Wedge("ABC42")
        Assert.AreEqual("[ABC42]", Box.Text)
        Wedge("999")
        Assert.AreEqual("[ABC42]", Box.Text)
        Dim Timer = Harness.Form1.ScannerTimeOut
        Dim Interval As Integer = Timer.Interval
        Timer.Interval = 100
        Try
            Keystroke(Keys.Control Or Keys.B, ChrW(2))
            Wedge("123", False)
            WaitFor(Function() Not Timer.Enabled)
            Wedge("456")
            Assert.AreEqual("[ABC42]", Box.Text)
        Finally
            Timer.Interval = Interval
        End Try
    End Sub

End Class
