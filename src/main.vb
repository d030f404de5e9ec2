Imports System.Threading
Imports System.IO
Imports System.Security
Imports System.ComponentModel
Imports Microsoft.Win32
Imports System.Threading.Thread
Imports System.Math
Imports System.Runtime.InteropServices


''' <summary>
''' The main form. Restore points are read and created through the WMI SystemRestore class in
''' root\default and deleted through Srclient.dll, and settings are written under HKLM, so most
''' actions need the program to run elevated.
''' </summary>
Public Class main
    ''' <summary>
    ''' Takes the sequence number that ListResPnts stores as each row's text.
    ''' </summary>
    Declare Function SRRemoveRestorePoint Lib "Srclient.dll" (ByVal index As Int32) As Int32
    Private Sub main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'This is the start of the main form. This will load the listview with the restore points and list the fixed drives.
        ListResPnts()
        ' getsrm fills cbodrives, so it must run before SelectedIndex is set; with no fixed drive
        ' the next line throws.
        getsrm()
        cbodrives.SelectedIndex = 0
        ' Setting these indexes raises the SelectedIndexChanged handlers, which copy the drive and
        ' "GB" into txtdrive and txtsize for GETCMD.
        cbosize.SelectedIndex = 2

    End Sub
    ''' <summary>
    ''' Only appends rows, so every caller clears listrespoints first or each point would appear
    ''' twice.
    ''' </summary>
    Public Sub ListResPnts()
        'This Function Gets all of the restore points for the listview, Then lists them in that Listview.
        Dim dtcreation As Date
        Dim objrespoint As Object
        Dim wmi As Object
        Dim strdtconvert As String
        Dim intdtoffset As Integer
        Dim strdtstring As String
        ' wmi and objrespoint are late bound, so names such as sequencenumber are resolved at run
        ' time and need Option Strict Off.
        wmi = GetObject("winmgmts:{impersonationLevel=impersonate}!root/default")
        For Each objrespoint In wmi.InstancesOf("SystemRestore")

            ' The sequence number is the item text in the zero-width first column; btnrmvres_Click
            ' reads it back from there, so it has to stay first.
            listrespoints.Items.Add(objrespoint.sequencenumber)

            strdtconvert = objrespoint.creationtime
            ' The timestamp has 21 characters of date and fraction, a sign at index 21 and three
            ' offset digits; the sign is kept and the digits are cut to two for the zz pattern,
            ' e.g. "+000" becomes "+00".
            intdtoffset = Math.Abs(Integer.Parse(strdtconvert.Substring(22, 3)))
            strdtstring = intdtoffset.ToString("D2")
            strdtconvert = strdtconvert.Substring(0, 22) & strdtstring
            dtcreation = DateTime.ParseExact(strdtconvert, "yyyyMMddHHmmss.ffffffzz", System.Globalization.CultureInfo.InvariantCulture)
            ' Sub-items must be added in column order: date, description, type.
            listrespoints.Items(listrespoints.Items.Count - 1).SubItems.Add(dtcreation)

            listrespoints.Items(listrespoints.Items.Count - 1).SubItems.Add(objrespoint.Description)
            'This is the block of code that handles the restore point type and seeks the specicit number for the restore point type and changes it to the read value.
            If objrespoint.restorepointtype = "0" Then
                ' A type code not in this list adds no sub-item, leaving that row's type cell
                ' blank.
                listrespoints.Items(listrespoints.Items.Count - 1).SubItems.Add("Application Install")
            ElseIf objrespoint.restorepointtype = "1" Then
                listrespoints.Items(listrespoints.Items.Count - 1).SubItems.Add("Application Uninstall")
            ElseIf objrespoint.restorepointtype = "7" Then
                listrespoints.Items(listrespoints.Items.Count - 1).SubItems.Add("Checkpoint")
            ElseIf objrespoint.restorepointtype = "10" Then
                listrespoints.Items(listrespoints.Items.Count - 1).SubItems.Add("Device Driver Install")
            ElseIf objrespoint.restorepointtype = "11" Then
                listrespoints.Items(listrespoints.Items.Count - 1).SubItems.Add("Application First Run")
            ElseIf objrespoint.restorepointtype = "12" Then
                listrespoints.Items(listrespoints.Items.Count - 1).SubItems.Add("Modify Settings")
            ElseIf objrespoint.restorepointtype = "13" Then
                listrespoints.Items(listrespoints.Items.Count - 1).SubItems.Add("Cancelled Operation")
            ElseIf objrespoint.restorepointtype = "14" Then
                listrespoints.Items(listrespoints.Items.Count - 1).SubItems.Add("Backup Recovery")
            ElseIf objrespoint.restorepointtype = "15" Then
                listrespoints.Items(listrespoints.Items.Count - 1).SubItems.Add("System")
            ElseIf objrespoint.restorepointtype = "16" Then
                listrespoints.Items(listrespoints.Items.Count - 1).SubItems.Add("Manual")
            ElseIf objrespoint.restorepointtype = "17" Then
                listrespoints.Items(listrespoints.Items.Count - 1).SubItems.Add("Windows Update")
            ElseIf objrespoint.restorepointtype = "18" Then
                listrespoints.Items(listrespoints.Items.Count - 1).SubItems.Add("Critical Update")
            End If
        Next
        'This add a place holder line if there are no Restore points
        If listrespoints.Items.Count = 0 Then
            ' The placeholder's text "0" is read like any other sequence number by
            ' btnrmvres_Click.
            listrespoints.Items.Add("0")
            listrespoints.Items(listrespoints.Items.Count - 1).SubItems.Add("There are no Restore Points")
            listrespoints.Items(listrespoints.Items.Count - 1).SubItems.Add("Click Create to create one")
        End If
        'This Code Changes the backgound color of the first Restore point to AliceBlue and the last to LightGreen. The color change is just visual for the user
        If listrespoints.Items.Count = 0 Then
        Else
            ' The placeholder guarantees at least one row here; with a single row the LightGreen
            ' assignment wins.
            listrespoints.Items(0).BackColor = Color.AliceBlue
            listrespoints.Items(listrespoints.Items.Count - 1).BackColor = Color.LightGreen
        End If
    End Sub
    'This Sub will list all of the Drives connect the the users computer with fixed Hardisk drives
    Public Sub getsrm()

        listdrives()
    End Sub
    Public Sub listdrives()
        'this imports all of the drives on the system
        Dim drv As DriveInfo() = IO.DriveInfo.GetDrives
        Dim d As DriveInfo
        Dim totalSpace As String
        'this copys the name of all of the drives visable then adds them to the combobox. 
        For Each d In drv
            If d.DriveType = DriveType.Fixed Then

                ' A fixed drive with root Q:\ is added and at once removed, so it never shows.
                cbodrives.Items.Add(d.RootDirectory.FullName)
                If d.RootDirectory.FullName = "Q:\" Then
                    cbodrives.Items.Remove("Q:\")
                End If
                'formats the total drive space in GigaBytes
                totalSpace = Format(d.TotalSize / 1024 / 1024 / 1024, "#.0")
                ' lbltotal lies outside the client area and is not seen; defaultsettings reads it back
                ' as a number. It holds the total of the first drive listed, which main_Load selects.
                If cbodrives.Items.Count = 1 Then lbltotal.Text = totalSpace
            End If
        Next

    End Sub

    ''' <summary>
    ''' The timer tick uses nameit.txtname.Text as the description of the new point.
    ''' </summary>
    Private Sub btnmkpoints_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmkpoints.Click
        'This will open up the name it form, Here the user enters a name of the Restore point being Created
        nameit.Show()
    End Sub
    '--This code was built into the tactic that i used to create a pseudo progress bar for the timer.--
    Public Function Restoring(ByVal Value As Double) As Double
        'This is the time controled tactic that I used as a very simple progress bar.
        If Value = 0 Then
            ' The only sleep in the recursion, so each call blocks for three seconds whatever
            ' Value is; the form's messages are handled first, so what it shows is repainted.
            Application.DoEvents()
            System.Threading.Thread.Sleep(3000)
            Return 1
        Else
            ' Returns the factorial for whole numbers, e.g. Restoring(10) is 3628800; a negative
            ' Value never reaches zero and recurses until the stack overflows.
            Return Value * Restoring(Math.Ceiling(Value - 1))
        End If
    End Function
    ''' <summary>
    ''' A WinForms Timer ticks on the UI thread, so the form handles its messages before each sleep
    ''' here and in Restoring. This sub has no Handles clause, so it runs on a tick only where it is
    ''' attached with AddHandler.
    ''' </summary>
    Public Sub timrres_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'this is a simple timer i used rather than a counter or loop this will start then end.
        'This timer plays the simple role of being the timing between the time the progress bar is shown and when the restore point has been created
        Dim restoreObj = GetObject("winmgmts:\\.\root\default:Systemrestore")
        ' Any failure, including CreateRestorePoint on a missing restoreObj, lands in the Catch,
        ' which shows the message form and stops the timer.
        Try
            'This checks if the restore object is ready; while it works the progress bar is displayed.
            If Not restoreObj Is Nothing Then
                Me.Text = "Generating Restore Point, Please Wait."
                Restoring(10)
                progress.Value = 33
                Me.Cursor = Cursors.WaitCursor
                Me.Text = "Generating Restore Point, Please Wait.."
                Restoring(20)
                progress.Value = 66
                Me.Cursor = Cursors.WaitCursor
            End If
            'This takes the name entered in the name it form and creates the restore point with it.
            Dim srres = restoreObj.CreateRestorePoint(nameit.txtname.Text, 16, 100)
            'If the restore point was created the list is refreshed, otherwise a message is shown.
            If srres = 0 Then
                ' Zero means CreateRestorePoint succeeded; the type 16 passed to it is the one
                ' ListResPnts shows as Manual.
                Me.Text = "Generating Restore Point, Please Wait..."
                Restoring(30)
                progress.Value = 100
                Me.Text = "Restore Point generated at " + Now.ToShortTimeString
                btnclose.Enabled = True
                Me.Cursor = Cursors.Default
                ' Each branch disables the timer so a further tick does not create another point.
                timrres.Enabled = False
                listrespoints.Items.Clear()
                Application.DoEvents()
                System.Threading.Thread.Sleep(3000)
                ListResPnts()
                progress.Value = 0
                progress.Visible = False
            Else
                MsgBox("There was a problem creating a Restore Point. Check your settings and try again", _
                       MsgBoxStyle.OkOnly)
                btnclose.Enabled = True
                Me.Cursor = Cursors.Default
                timrres.Enabled = False
                progress.Value = 0
                progress.Visible = False
            End If
        Catch myex As Exception
            message.Show()
            Me.Cursor = Cursors.Default
            timrres.Enabled = False
            progress.Value = 0
            progress.Visible = False
        End Try
    End Sub

    Private Sub btnchange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchange.Click
        'this begins the funciton that changes the Maximum Restore space and sets the drive that the Restore point are held on. It starts a thread that runs the command shell in the background; the work is done by the GETCMD sub below.
        Dim cmdtrd As New System.Threading.Thread(AddressOf GETCMD)
        ' GETCMD runs alongside the two registry writes below; nothing waits for it or reports its
        ' result.
        cmdtrd.Start()
        changeintervals()
        changetimetolive()

    End Sub

    Public Sub changeintervals()
        'This Function set the sys restore interval, It Converts the times set in the main form and change them to the respective seonds and adds up the total number of scounds. it then enters this into a format that is understand
        Dim srinterval As Integer = 0
        Try
            ' The defaults 1, 00, 00, 00 give 86400 seconds; the most the boxes allow, 7 days
            ' 23:59 and 99 seconds, gives 691239, well inside Int32. A blank or non-numeric box
            ' shows the message below and nothing is written.
            srinterval = Convert.ToInt32(txtday.Text) * 86400 + _
                                 Convert.ToInt32(txthour.Text) * 3600 + _
                                 Convert.ToInt32(txtminute.Text) * 60 + _
                                 Convert.ToInt32(txtsecond.Text)
        Catch ex As Exception
            MessageBox.Show("System Restore Interval could not be changed, check your time settings and try again")
            Exit Sub
        End Try

        Try
            ' OpenSubKey returns Nothing when the key is missing, so SetValue then throws; that
            ' and a denied write to HKLM both end in the message below.
            Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\SystemRestore", True).SetValue("RPGlobalInterval", _
                                                                              srinterval, _
                                                                              RegistryValueKind.DWord)
        Catch ex As Exception
            MessageBox.Show("System Restore Interval could not be changed")
        End Try

    End Sub
    Public Sub changetimetolive()
        'This Function sets the restore point time to live, It Converts the days set in the main form to seconds.
        Dim srlifeinterval As Integer = 0
        Try
            ' 90 days gives 7776000 seconds. txtday2 has no key or range check, so non-numbers are
            ' caught only here, and nothing is then written.
            srlifeinterval = Convert.ToInt32(txtday2.Text) * 86400
        Catch ex As Exception
            MessageBox.Show("System Restore Interval could not be changed, check your time settings and try again")
            Exit Sub
        End Try

        Try
            Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\SystemRestore", True).SetValue("RPLifeInterval", _
                                                                              srlifeinterval, _
                                                                              RegistryValueKind.DWord)
        Catch ex As Exception
            MessageBox.Show("System Restore Interval could not be changed")
        End Try

    End Sub
    Private Sub GETCMD()
        'This sub changes the disk space for holding Restore Points.
        If Not IsSafeArgument(txtdrive.Text) OrElse Not IsSafeArgument(txtpercent.Text) OrElse Not IsSafeArgument(txtsize.Text) Then
            Exit Sub
        End If

        Dim myprocess As New Process()

        Dim myProcessStartInfo As New ProcessStartInfo()
            myProcessStartInfo.FileName = "cmd"
            ' Redirecting the streams requires UseShellExecute to be False.
            myProcessStartInfo.RedirectStandardInput = True
            myProcessStartInfo.RedirectStandardOutput = True
            myProcessStartInfo.UseShellExecute = False

        myprocess.StartInfo = myProcessStartInfo

        myprocess.Start()

        Dim myStreamReader As StreamReader = myprocess.StandardOutput
        Dim myStreamWriter As StreamWriter = myprocess.StandardInput

        ' With the defaults this sends "vssadmin Resize ShadowStorage /For=C:\ /On=C:\
        ' /MaxSize=2GB".
        myStreamWriter.WriteLine("vssadmin Resize ShadowStorage /For=" + txtdrive.Text + " /On=" + txtdrive.Text + " /MaxSize=" + txtpercent.Text + txtsize.Text)
        ' Without exit, cmd keeps reading its redirected input and ReadToEnd below never returns.
        myStreamWriter.WriteLine("exit")

        myStreamReader.ReadToEnd()

        myStreamReader.Close()
        myprocess.Close()
    End Sub

    ''' <summary>
    ''' Returns True for Nothing and for an empty string. Char.IsLetterOrDigit also accepts
    ''' non-ASCII letters and digits; a space, quote, &amp; or | makes GETCMD send nothing.
    ''' </summary>
    Private Function IsSafeArgument(ByVal value As String) As Boolean
        'Only letters, digits and drive path characters may be passed to the command shell.
        If value Is Nothing Then
            Return True
        End If
        For Each ch As Char In value
            If Not (Char.IsLetterOrDigit(ch) OrElse ch = ":"c OrElse ch = "\"c OrElse ch = "."c) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' txtsize and txtdrive lie outside the client area; they only carry the chosen values to
    ''' GETCMD.
    ''' </summary>
    Private Sub cbosize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbosize.SelectedIndexChanged
        'This Function converts the info in the box to something read by the sub above i felt i need to convert it to read pre selected value as text rather than numerical numbers in the combobox
        txtsize.Text = cbosize.SelectedItem
    End Sub

    Private Sub btnabout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnabout.Click
        'This Function creastes the about form
        about.Show()
    End Sub
    Private Sub btnrmvres_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrmvres.Click
        'This will delete the Restore point that has been selected.
        Dim RPIndex As Integer
        Dim iResult As Integer
        If listrespoints.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        ' Converted to Integer implicitly, so non-numeric text throws here. Only the first
        ' selected row is removed even when several are selected.
        RPIndex = listrespoints.SelectedItems(0).Text
        iResult = SRRemoveRestorePoint(RPIndex)
        If iResult <> 0 Then
            MsgBox("There was a problem deleting the Restore Point. Check your settings and try again", MsgBoxStyle.OkOnly)
        End If

        listrespoints.Items.Clear()
        'This will create the list view again after the list view is cleared.
        ListResPnts()
    End Sub

    Private Sub btnrespoints_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrespoints.Click
        'This will restore back the point selected and will begin to restroe the target comutur back to the restore point that was chosen.
        Dim returnResult
        Dim wmi As Object
        Dim intSequence As Integer
        If listrespoints.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        intSequence = lblrespoints.Text
        wmi = GetObject("winmgmts:\\.\root\Default:SystemRestore")
        ' The restart is started with no delay, and only when Restore succeeded.
        returnResult = wmi.Restore(intSequence)
        If returnResult = 0 Then
            Diagnostics.Process.Start("shutdown", "-r -t 00")
        Else
            MsgBox("There was a problem restoring the Restore Point. Check your settings and try again", MsgBoxStyle.OkOnly)
        End If
    End Sub
    'These are the three simple ways that will prevent anything out of range in getting into the settings for the restore point creation time.
    Private Sub txtday_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtday.TextChanged
        Dim nuNumb As Integer = 0
        Try
            ' An empty box is allowed and counts as 0. Setting Text below raises this handler once
            ' more, with an in-range value.
            If txtday.Text = "" Then
            Else
                nuNumb = Convert.ToInt32(txtday.Text)

            End If
            If nuNumb < 0 OrElse nuNumb > 7 Then
                txtday.Text = "1"
            End If
        Catch ex As Exception
            txtday.Text = "1"
        End Try
    End Sub
    Private Sub txthour_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txthour.TextChanged
        Dim nuNumb As Integer = 0
        Try
            If txthour.Text = "" Then
            Else
                nuNumb = Convert.ToInt32(txthour.Text)

            End If
            If nuNumb < 0 OrElse nuNumb > 23 Then
                txthour.Text = "0"
            End If
        Catch ex As Exception
            txthour.Text = "0"
        End Try
    End Sub
    Private Sub txtminute_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtminute.TextChanged
        Dim nuNumb As Integer = 0
        Try
            If txtminute.Text = "" Then
            Else
                nuNumb = Convert.ToInt32(txtminute.Text)

            End If
            If nuNumb < 0 OrElse nuNumb > 59 Then
                txtminute.Text = "0"
            End If
        Catch ex As Exception
            txtminute.Text = "0"
        End Try
    End Sub
    ''' <summary>
    ''' Returns True, which suppresses the key, for everything but digits (codes 48-57) and
    ''' backspace (8). Pasting from the context menu raises no KeyPress and gets past this.
    ''' </summary>
    Private Function TrapKey(ByVal KCode As Integer) As Boolean
        If (KCode >= 48 And KCode <= 57) Or KCode = 8 Then
            TrapKey = False
        Else
            TrapKey = True
        End If
    End Function
    '--These private events set the simple restrictions on what can be inout in the text boxes
    Private Sub txtday_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtday.KeyPress
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txthour_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txthour.KeyPress
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtminute_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtminute.KeyPress
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtsecond_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtsecond.KeyPress
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtpercent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtpercent.KeyPress
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub picdonate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picdonate.Click
        'This will open the donate page in the deafault browser 
        System.Diagnostics.Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_donations&business=donations@maker.example&item_name=Image//www.paypal.com/cgi-bin/webscr?cmd=_donations&business=donations@maker.example&item_name=System Restore Manager Donation page    Thank You for your Contribution&&no_shipping=0&no_note=0&currency_code=USD&lc=US&bn=PP%2dDonationsBF&charset=UTF%2d8")
    End Sub

    Private Sub piclogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles piclogo.Click
        'This open the developer page fron the deafault browser
        System.Diagnostics.Process.Start("http://www.developer.example/")
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        'This function close the program.
        Application.Exit()
    End Sub

    Private Sub btndefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndefault.Click
        'this will go back to the default sys restore settings in SRM
        defaultsettings()


    End Sub
    Sub defaultsettings()
        Dim cmdtrd As New System.Threading.Thread(AddressOf GETCMD)
        Dim liPercent As Integer = 5
        ' Integer conversion rounds half to even, so "238.5" becomes 238; (238 / 100) * 5 is 11.9,
        ' stored as 12, in gigabytes as lbltotal is, so the unit goes back to GB as well.
        Dim liSize As Integer = lbltotal.Text
        Dim liCalc As Integer = (liSize / 100) * liPercent
        txtpercent.Text = liCalc
        cbosize.SelectedIndex = 2
        txtday.Text = "1"
        txthour.Text = "00"
        txtminute.Text = "00"
        txtsecond.Text = "00"
        txtday2.Text = "90"
        ' The boxes are set before the thread starts, so GETCMD and the registry writes read the
        ' default values.
        cmdtrd.Start()
        changeintervals()
        changetimetolive()
    End Sub

    Private Sub cbodrives_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbodrives.SelectedIndexChanged
        'This Function converts the info in the box to something read by the sub above i felt i need to convert it to read pre selected value as text rather than numerical numbers in the combobox
        txtdrive.Text = cbodrives.SelectedItem
    End Sub

    Private Sub listrespoints_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listrespoints.SelectedIndexChanged
        'This copies the sequence number of the selected Restore point for btnrespoints_Click to read.
        If listrespoints.SelectedItems.Count > 0 Then lblrespoints.Text = listrespoints.SelectedItems(0).Text
    End Sub

End Class
