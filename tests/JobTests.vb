Imports System.Reflection
Imports System.Windows.Forms

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms through their default instances, as a user would, in the working
''' folder where the stand-ins of stubs/ keep their state.
''' </summary>
Public Class JobTests
    ''' <summary>
    ''' Registry key under LocalMachine that Setting reads after Change and Defaults. The defaults
    ''' test overwrites its intervals first, so the values it then reads must have been written by
    ''' Defaults. OpenSubKey returns Nothing if the key is absent, so Setting then throws.
    ''' </summary>
    Private Const Key As String = "SOFTWARE\Microsoft\Windows NT\CurrentVersion\SystemRestore"
    ''' <summary>
    ''' These are the default form instances. Assigning Nothing to one disposes it, and the next
    ''' read of that property builds a new form.
    ''' </summary>
    Private Shared ReadOnly Forms As System_Restore_Manager.My.MyProject.MyForms = System_Restore_Manager.My.MyProject.Forms

    ''' <summary>
    ''' Starts the program afresh with System Restore on and a point of each given type stored.
    ''' </summary>
    Private Shared Function Start(ByVal ParamArray types As Integer()) As main
        ' Clearing all four forms means each test gets new instances, with no text, selection or
        ' visibility carried over from an earlier test.
        Forms.main = Nothing
        Forms.nameit = Nothing
        Forms.message = Nothing
        Forms.about = Nothing
        ' These files are written by the program and asserted on by the tests. File.Delete does
        ' not throw when a file is missing, and deleting them first means Written only sees text
        ' from this test.
        For Each name In {"Shutdown", "PendingRestore", "ShadowStorage"}
            File.Delete(name)
        Next
        ' The folder is removed recursively so numbering starts over. CreateRestorePoint takes the
        ' highest stored number plus one (or 1 when there are none), so Start(16, 7, 99) stores
        ' points 1, 2 and 3 in argument order.
        If Directory.Exists("RestorePoints") Then Directory.Delete("RestorePoints", True)
        Dim points As New SystemRestore()
        ' Enable creates the folder. Without it CreateRestorePoint throws, and main would see
        ' System Restore as disabled.
        points.Enable("C:\")
        For Each type In types
            points.CreateRestorePoint("Point " & type, type, 100)
        Next
        ' Reading Forms.main here builds the new instance, and Show makes its load run, so the
        ' list and boxes are filled before any assertion.
        Forms.main.Show()
        Return Forms.main
    End Function

    ''' <summary>
    ''' Returns one row's cell texts in column order: sequence number, creation time, description
    ''' and, when there is one, type name.
    ''' </summary>
    Private Shared Function Cells(ByVal form As main, ByVal row As Integer) As String()
        Return form.listrespoints.Items(row).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text).ToArray()
    End Function

    Private Shared Function Setting(ByVal name As String) As Integer
        Return Registry.LocalMachine.OpenSubKey(Key).GetValue(name)
    End Function

    ''' <summary>
    ''' The text a stand-in script writes to the file, once it is there.
    ''' </summary>
    Private Shared Function Written(ByVal name As String) As String
        ' Polls every 100 ms, at most 100 times, so it waits about ten seconds at most. If the
        ' file never appears it returns Nothing, which makes the caller's Assert.Equal fail
        ' instead of hanging. Trim drops a trailing newline.
        For i = 1 To 100
            If File.Exists(name) Then Return File.ReadAllText(name).Trim()
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs the action while a timer calls tick every tenth of a second; the timer ticks only while
    ''' the forms' thread handles its messages.
    ''' </summary>
    Private Shared Sub Meanwhile(ByVal tick As Action, ByVal action As Action)
        ' This Forms timer raises Tick on the forms' thread. Ticks arrive while the action runs a
        ' nested message loop, such as a modal dialog. Disposing the timer stops the ticks once
        ' the action returns.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub() tick()
            timer.Start()
            action()
        End Using
    End Sub

    ''' <summary>
    ''' Runs the action, closing each message box that it shows, and returns how many it showed.
    ''' </summary>
    Private Shared Function Messages(ByVal action As Action) As Integer
        Dim shown = 0
        Meanwhile(Sub()
                      ' Each tick closes every visible modal form it finds. Closing one lets the
                      ' action go on, so a second box is found by a later tick and is counted
                      ' separately.
                      For Each box In Application.OpenForms.OfType(Of Form).Where(Function(f) f.Modal AndAlso f.Visible).ToList()
                          box.Close()
                          shown += 1
                      Next
                  End Sub, action)
        Return shown
    End Function

    Private Shared Function Refused(ByVal box As TextBox, ByVal key As Char) As Boolean
        Dim e As New KeyPressEventArgs(key)
        ' OnKeyPress is protected, so it is invoked by reflection. That runs the KeyPress handlers
        ' without a real keystroke, and a handler rejects a character by setting Handled.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {e})
        Return e.Handled
    End Function

    <Fact>
    Public Sub StartListsThePointsWithTheirTypesAndTheFixedDrives()
        Dim form = Start()
        Assert.Equal("System Restore Manager", form.Text)
        ' An empty list still shows one placeholder row, numbered 0.
        Assert.Equal({"0", "There are no Restore Points", "Click Create to create one"}, Cells(form, 0))
        Assert.Equal("/", form.cbodrives.SelectedItem)
        Assert.True(Double.Parse(form.lbltotal.Text) > 0)
        Assert.Equal("GB", form.txtsize.Text)

        ' Type 16 shows as Manual and 7 as Checkpoint. The row for 99 has only three cells, so a
        ' type with no name adds no type cell.
        form = Start(16, 7, 99)
        Assert.Equal(3, form.listrespoints.Items.Count)
        ' Index 1, the creation time, is skipped because it changes from run to run. The next line
        ' checks that it parses as a date within a minute of now.
        Assert.Equal({"1", "Point 16", "Manual"}, Cells(form, 0).Where(Function(c, i) i <> 1))
        Assert.InRange(Date.Parse(Cells(form, 0)(1)), Now.AddMinutes(-1), Now.AddMinutes(1))
        Assert.Equal("Checkpoint", Cells(form, 1)(3))
        Assert.Equal(3, Cells(form, 2).Length)
    End Sub

    <Fact>
    Public Sub CreateStoresANamedManualPoint()
        Dim form = Start()
        form.btnmkpoints.PerformClick()
        Forms.nameit.txtname.Text = "Before update"
        Dim shown As New List(Of Integer)
        ' Progress is sampled during the click. After dropping repeats and zeros it must step
        ' through 33, 66 and 100 in that order.
        Meanwhile(Sub() shown.Add(form.progress.Value), Sub() Forms.nameit.btnmkpoints2.PerformClick())
        Assert.Equal({33, 66, 100}, shown.Distinct().Where(Function(v) v > 0))
        Assert.False(Forms.nameit.Visible)
        Assert.StartsWith("Restore Point generated at", form.Text)
        Assert.Equal({"1", "Before update", "Manual"}, Cells(form, 0).Where(Function(c, i) i <> 1))
        Assert.Equal(1, form.listrespoints.Items.Count)
        Assert.True(File.Exists("RestorePoints/1"))
    End Sub

    <Fact>
    Public Sub DisabledSystemRestoreIsEnabledAndCreateRetried()
        Dim form = Start()
        ' With the folder gone, CreateRestorePoint throws, which main answers by showing the
        ' message form.
        Directory.Delete("RestorePoints")
        form.btnmkpoints.PerformClick()
        Forms.nameit.btnmkpoints2.PerformClick()
        Assert.True(Forms.message.Visible)
        Assert.Equal("There are no Restore Points", Cells(form, 0)(1))

        Forms.message.btnenable.PerformClick()
        Assert.False(Forms.message.Visible)
        Assert.True(Forms.nameit.Visible)
        Forms.nameit.btnmkpoints2.PerformClick()
        Assert.Equal("Manual", Cells(form, 0)(3))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedPointOnly()
        Dim form = Start(16, 16)
        ' With no row selected, Delete removes nothing.
        form.btnrmvres.PerformClick()
        Assert.Equal(2, form.listrespoints.Items.Count)

        form.listrespoints.Items(0).Selected = True
        form.btnrmvres.PerformClick()
        Assert.False(File.Exists("RestorePoints/1"))
        Assert.Equal(1, form.listrespoints.Items.Count)
        Assert.Equal("2", Cells(form, 0)(0))
    End Sub

    <Fact>
    Public Sub RestoreRestoresTheSelectedPointAndRestarts()
        Dim form = Start()
        ' Restoring with nothing selected must simply not throw.
        form.btnrespoints.PerformClick()
        form.listrespoints.Items(0).Selected = True
        ' The only row is the placeholder numbered 0. Restore finds no file 0 and returns 1, which
        ' gives one message and no restart.
        Assert.Equal(1, Messages(Sub() form.btnrespoints.PerformClick()))
        Assert.False(File.Exists("Shutdown"))

        form = Start(16, 16)
        form.listrespoints.Items(1).Selected = True
        form.btnrespoints.PerformClick()
        ' The second row is point 2. Shutdown is written asynchronously, so Written waits for it.
        Assert.Equal("2", File.ReadAllText("PendingRestore"))
        Assert.Equal("-r -t 00", Written("Shutdown"))
    End Sub

    <Fact>
    Public Sub ChangeWritesTheIntervalsAndResizesTheStorage()
        Dim form = Start()
        form.txtday.Text = "2"
        form.txthour.Text = "3"
        form.txtminute.Text = "4"
        form.txtsecond.Text = "5"
        form.txtday2.Text = "30"
        form.txtpercent.Text = "7"
        form.cbosize.SelectedIndex = 1
        form.txtdrive.Text = "C:\"
        form.btnchange.PerformClick()
        ' 2 days, 3 hours, 4 minutes and 5 seconds are 2×86400 + 3×3600 + 4×60 + 5 = 183845
        ' seconds, and 30 days are 30×86400 = 2592000. cbosize index 1 gives the MB unit.
        Assert.Equal(183845, Setting("RPGlobalInterval"))
        Assert.Equal(2592000, Setting("RPLifeInterval"))
        Assert.Equal("For=C:\ On=C:\ MaxSize=7MB", Written("ShadowStorage"))

        form.txthour.Text = ""
        form.txtday2.Text = ""
        ' The empty hour box and the empty days box each bring up one message, and neither
        ' interval is written.
        Assert.Equal(2, Messages(Sub() form.btnchange.PerformClick()))
        Assert.Equal(183845, Setting("RPGlobalInterval"))
        Assert.Equal(2592000, Setting("RPLifeInterval"))
    End Sub

    <Fact>
    Public Sub DefaultsResetTheBoxesAndWriteThem()
        Dim form = Start()
        Registry.LocalMachine.OpenSubKey(Key, True).SetValue("RPGlobalInterval", 60)
        Registry.LocalMachine.OpenSubKey(Key, True).SetValue("RPLifeInterval", 60)
        form.txtday.Text = "3"
        form.txtday2.Text = "10"
        form.lbltotal.Text = "200"
        form.cbosize.SelectedIndex = 1
        form.txtdrive.Text = "C:\"
        form.btndefault.PerformClick()
        ' Defaults sets 10 GB, an interval of 1 day 00:00:00 and a life of 90 days. It resets the
        ' unit to GB even though cbosize was left on MB, giving 86400 and 90×86400 = 7776000
        ' seconds.
        Assert.Equal({"10", "GB", "1", "00", "00", "00", "90"}, {form.txtpercent.Text, form.txtsize.Text, form.txtday.Text, form.txthour.Text, form.txtminute.Text, form.txtsecond.Text, form.txtday2.Text})
        Assert.Equal("For=C:\ On=C:\ MaxSize=10GB", Written("ShadowStorage"))
        Assert.Equal(86400, Setting("RPGlobalInterval"))
        Assert.Equal(7776000, Setting("RPLifeInterval"))
    End Sub

    <Fact>
    Public Sub IntervalBoxesTakeDigitsInRangeOnly()
        Dim form = Start()
        Assert.True(Refused(form.txtday, "a"c))
        Assert.False(Refused(form.txtday, "5"c))
        Assert.False(Refused(form.txtday, ChrW(8)))
        ' Text out of range is replaced: a day of 8 becomes 1 and an hour of 24 becomes 0, while a
        ' minute of 59 is kept.
        form.txtday.Text = "8"
        Assert.Equal("1", form.txtday.Text)
        form.txthour.Text = "24"
        Assert.Equal("0", form.txthour.Text)
        form.txtminute.Text = "59"
        Assert.Equal("59", form.txtminute.Text)
    End Sub

    <Fact>
    Public Sub AboutShowsReadMeFirst()
        Dim form = Start()
        Dim folder = Environment.CurrentDirectory
        ' The click runs from the temp folder, so the text can only match if the about form finds
        ' ReadMeFirst.txt some other way than through the working folder. Finally restores the
        ' folder because later tests keep their state there.
        Environment.CurrentDirectory = Path.GetTempPath()
        Try
            form.btnabout.PerformClick()
        Finally
            Environment.CurrentDirectory = folder
        End Try
        Assert.Equal(File.ReadAllText("ReadMeFirst.txt").Trim(), Forms.about.info.Text.Trim())
        Forms.about.btnclose.PerformClick()
        Assert.False(Forms.about.Visible)
    End Sub

    <Fact>
    Public Sub CloseEndsTheProgram()
        Dim form = Start()
        ' Close must leave main hidden.
        form.btnclose.PerformClick()
        Assert.False(form.Visible)
    End Sub
End Class
