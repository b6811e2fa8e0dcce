''' <summary>
''' Each test writes its own share configuration, points the control's stand-in at it with
''' SMB_CONF_PATH and shows Form1 as the program does.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly confPath As String = IO.Path.GetTempFileName()
    Private form As Form1

    Private Const Shares As String = "[global]" & vbLf & "workgroup = HOME" & vbLf &
        "[files]" & vbLf & "comment = Files" & vbLf & "path = /srv/files" & vbLf & "writable = yes" & vbLf & "max connections = 3" & vbLf &
        "[printer]" & vbLf & "printable = yes" & vbLf & "[admin$]" & vbLf & "[IPC$]"

    ''' <summary>
    ''' Writes the configuration before setting the process-wide SMB_CONF_PATH and before creating
    ''' the form, because the first listing is asserted right after Show; DoEvents pumps pending
    ''' messages so load-time handlers have run by then.
    ''' </summary>
    Private Sub ShowForm(ByVal conf As String)
        IO.File.WriteAllText(confPath, conf)
        Environment.SetEnvironmentVariable("SMB_CONF_PATH", confPath)
        form = New Form1()
        form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Flattens each list row into its sub-item texts joined by "|", so "printer|Print
    ''' queue|1|Unlimited||" ends in two empty fields.
    ''' </summary>
    Private Function Rows() As String()
        Return form.ResultsLst.Items.Cast(Of ListViewItem).Select(
            Function(item) String.Join("|", item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(subItem) subItem.Text))).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form is still Nothing if a test failed before ShowForm.
        form?.Dispose()
        IO.File.Delete(confPath)
    End Sub

    <Fact>
    Public Sub StartListsTheSharesWithHostAndQueryLocked()
        ShowForm(Shares)
        Assert.Equal(Environment.MachineName, form.HostEdit.Text)
        Assert.True(form.AutoRefreshCheck.Checked)
        Assert.True(form.Timer1.Enabled)
        Assert.False(form.HostEdit.Enabled)
        Assert.False(form.Start.Enabled)
        ' The [global] section gives no row, so four sections yield four rows in file order.
        Assert.Equal({"files|Disk drive|3|3|Files|/srv/files",
                      "printer|Print queue|1|Unlimited||",
                      "admin$|Special share for remote administration|1|Unlimited||",
                      "IPC$|Interprocess communication (IPC)|1|Unlimited||"}, Rows())
        Assert.Equal("4", form.Shares_total.Text)
        Assert.StartsWith("Last update: ", form.LastUpdate.Text)
    End Sub

    <Fact>
    Public Sub ToggleAutoRefreshStopsTheTimerAndUnlocksHostAndQuery()
        ShowForm(Shares)
        form.AutoRefreshCheck.Checked = False
        Assert.False(form.Timer1.Enabled)
        Assert.True(form.HostEdit.Enabled)
        Assert.True(form.Start.Enabled)
        form.AutoRefreshCheck.Checked = True
        Assert.True(form.Timer1.Enabled)
        Assert.False(form.HostEdit.Enabled)
        Assert.False(form.Start.Enabled)
    End Sub

    <Fact>
    Public Sub QueryRebuildsTheListOfThisMachine()
        ShowForm(Shares)
        ' Auto-refresh is turned off first so Start is enabled and no timer tick rebuilds the list
        ' between the file rewrite and the click.
        form.AutoRefreshCheck.Checked = False
        ' An empty host is still expected to list this machine's shares.
        form.HostEdit.Text = ""
        IO.File.WriteAllText(confPath, "[music]" & vbLf & "read only = no")
        form.Start.PerformClick()
        Assert.Equal({"music|Disk drive|3|Unlimited||"}, Rows())
        Assert.Equal("1", form.Shares_total.Text)
    End Sub

    <Fact>
    Public Sub AutoRefreshShowsAChangedConfiguration()
        ShowForm(Shares)
        IO.File.WriteAllText(confPath, "")
        ' Polls for up to three seconds, pumping messages so the timer can fire, until the empty
        ' configuration shows a total of "0"; the asserts after the loop still run if the deadline
        ' passes.
        Dim deadline = Date.Now.AddSeconds(3)
        Do While form.Shares_total.Text <> "0" AndAlso Date.Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.Empty(Rows())
        Assert.Equal("0", form.Shares_total.Text)
    End Sub

    ''' <summary>
    ''' Mono offers every key typed outside a text box to each control's ProcessMnemonic, the
    ''' control's wrapper among them.
    ''' </summary>
    <Fact>
    Public Sub TypingOutsideHostDoesNotCrash()
        ShowForm(Shares)
        ' &H102 is WM_CHAR carrying the character "x"; PreProcessMessage must return False,
        ' leaving the key unhandled.
        Dim key = Message.Create(form.AutoRefreshCheck.Handle, &H102, New IntPtr(AscW("x"c)), IntPtr.Zero)
        Assert.False(form.AutoRefreshCheck.PreProcessMessage(key))
    End Sub
End Class
