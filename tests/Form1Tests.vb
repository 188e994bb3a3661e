Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' Windows Forms under Mono wants one UI thread.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Tests drive Form1 through its controls and read back text, colours, console output and message
''' boxes; they run one at a time because of the assembly attribute above.
''' </summary>
Public Class Form1Tests
    Private Shared ReadOnly StandInData As String = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "..", "stubs", "System.Management"))

    Private Shared Function ShownForm() As Form1
        Environment.SetEnvironmentVariable("WMI_DATA", StandInData)
        Dim form As New Form1
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' These 18 boxes are listed in a fixed order, which RedBoxes keeps, so the tests' expected
    ''' name arrays must follow this order.
    ''' </summary>
    Private Shared Function Boxes(ByVal form As Form1) As TextBox()
        Return {form.Text1, form.Text2, form.Text3, form.Text4, form.Text5, form.Text6,
                form.Text7, form.Text8, form.Text9, form.Text10, form.Text11, form.Text12,
                form.TextBox1, form.TextBox2, form.TextBox3, form.TextBox4, form.TextBox5, form.TextBox6}
    End Function

    Private Shared Function RedBoxes(ByVal form As Form1) As String()
        Return Boxes(form).Where(Function(box) box.ForeColor = Color.Red).Select(Function(box) box.Name).ToArray()
    End Function

    ' A message box is modal: a timer started beforehand finds it among the open forms, reads
    ' its text (Mono's message box form keeps it in msgbox_text) and closes it.
    Private Shared Function MessageShownBy(ByVal action As Action) As String
        ' This stays Nothing if no other form opens while the action runs.
        Dim message As String = Nothing
        ' A Windows Forms timer ticks through the message loop that the modal box itself pumps, so
        ' it fires while action() is still blocked; Using stops it so that it cannot close forms
        ' in later tests.
        Using closer As New Timer With {.Interval = 50}
            AddHandler closer.Tick,
                Sub()
                    ' ToList takes a copy first, because closing a form removes it from OpenForms
                    ' during the loop; excluding Form1 leaves only the message box.
                    For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(open) TypeOf open IsNot Form1).ToList()
                        message = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                        box.Close()
                    Next
                End Sub
            closer.Start()
            ' This returns only after the timer has closed the box.
            action()
        End Using
        Return message
    End Function

    <Fact>
    Public Sub WindowBuildsFromItsResourcesWithItsDefaults()
        ' The form is never shown here, so Load does not run and no WMI query is made.
        Using form As New Form1
            Assert.Equal("Save", form.Button1.Text)
            Assert.Equal("Date and time", form.GroupBox1.Text)
            Assert.True(form.Option1.Checked And form.Option4.Checked And form.RadioButton1.Checked)
            Assert.All(Boxes(form), Sub(box) Assert.False(box.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub LoadWritesEachDiskOfTheStandInData()
        ' Load writes each disk's lines to the console; Finally restores the real writer even if
        ' the form throws.
        Dim console As TextWriter = System.Console.Out
        Dim output As New StringWriter
        System.Console.SetOut(output)
        Try
            ShownForm().Dispose()
        Finally
            System.Console.SetOut(console)
        End Try
        Assert.Equal({"Caption: Anyka MMC card USB Device", "VolumeSerialNumber: 0123456789AB",
                      "Caption: WDC WD10EZEX-08WN4A0 ATA Device", "VolumeSerialNumber: WD-WCC6Y0000001"},
                     output.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

    <Fact>
    Public Sub LoadShowsAWmiError()
        Environment.SetEnvironmentVariable("WMI_DATA", Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName)
        Using form As New Form1
            Assert.Equal("An error occurred while querying for WMI data: Invalid class", MessageShownBy(AddressOf form.Show))
        End Using
    End Sub

    <Fact>
    Public Sub TimerShowsTheTime()
        Using form = ShownForm()
            ' Give the form's timer up to 3 s to fire, pumping messages with DoEvents so that its
            ' Tick can run.
            Dim giveUp As Date = Now.AddSeconds(3)
            Do Until form.Label1.Text.StartsWith("Now is: ") OrElse Now > giveUp
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Loop
            Assert.InRange(Date.Parse(form.Label1.Text.Substring("Now is: ".Length)), Now.AddSeconds(-3), Now)
        End Using
    End Sub

    <Fact>
    Public Sub RadioButtonsSwitchTheirBoxes()
        Using form As New Form1
            form.Option2.Checked = True
            form.Option5.Checked = True
            form.RadioButton2.Checked = True
            Assert.All(Boxes(form), Sub(box) Assert.True(box.Enabled))
            form.Option1.Checked = True
            form.Option4.Checked = True
            form.RadioButton1.Checked = True
            Assert.All(Boxes(form), Sub(box) Assert.False(box.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub SaveMarksBoxesOutOfRangeRed()
        Using form = ShownForm()
            ' These four boxes get values out of range, and only these four are expected to turn
            ' red.
            form.Text1.Text = "26"
            form.Text2.Text = "13"
            form.Text4.Text = "24"
            form.TextBox3.Text = "60"
            Assert.Equal("Error in input data, please correct", MessageShownBy(AddressOf form.Button1.PerformClick))
            Assert.Equal({"Text1", "Text2", "Text4", "TextBox3"}, RedBoxes(form))
        End Using
    End Sub

    <Fact>
    Public Sub SaveMarksOnlyNonDigitBoxesRedBeforeTheRangeChecks()
        Using form = ShownForm()
            ' "1x" fails the digit check, so the range check, which would flag "13", never runs.
            form.Text3.Text = "1x"
            form.Text2.Text = "13"
            Assert.Equal("Error in input data, please correct", MessageShownBy(AddressOf form.Button1.PerformClick))
            Assert.Equal({"Text3"}, RedBoxes(form))
        End Using
    End Sub

    <Fact>
    Public Sub SaveRefusesAnEmptyBoxWithoutMarkingIt()
        Using form = ShownForm()
            form.Text9.Text = ""
            Assert.Equal("Error in input data, please correct", MessageShownBy(AddressOf form.Button1.PerformClick))
            Assert.Empty(RedBoxes(form))
        End Using
    End Sub

    <Fact>
    Public Sub SaveWithGoodInputResetsTheColoursAndLooksForTheCamera()
        Using form = ShownForm()
            ' The first Save turns Text6 red; 59 then passes, and the second Save must turn every
            ' box black again before the camera search fails.
            form.Text6.Text = "60"
            MessageShownBy(AddressOf form.Button1.PerformClick)
            form.Text6.Text = "59"
            Assert.Equal("Device not detected", MessageShownBy(AddressOf form.Button1.PerformClick))
            Assert.All(Boxes(form), Sub(box) Assert.Equal(Color.Black, box.ForeColor))
        End Using
    End Sub
End Class
