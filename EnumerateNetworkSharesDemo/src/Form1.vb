Public Class Form1
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start.Click
        ' Starts the enumeration...
        EnumShares()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting values in the controls...
        HostEdit.Text = Environment.MachineName
        AutoRefreshCheck.Checked = True
        ' Starts the timer making the enumeration automatically
        Timer1.Enabled = True
        ' While auto-refresh is on, the host is locked and the timer queries it every 1000 ms.
        Start.Enabled = False
        HostEdit.Enabled = False
        ' Do first query ...
        EnumShares()
    End Sub


    ''' <summary>
    ''' Queries the host in HostEdit and rebuilds the list from scratch.
    ''' </summary>
    Private Sub EnumShares()
        ' Variables declarations
        Dim strHost As String
        Dim vShares As Object
        Dim xLBound As Long
        Dim xUBound As Long
        Dim yLBound As Long
        Dim yUBound As Long
        Dim x As Integer
        Dim y As Integer
        Dim strCurrentValue As String
        Dim lngTemp As Long
        Dim objItem As System.Windows.Forms.ListViewItem

        ' Gets the host in the text box
        strHost = HostEdit.Text
        vShares = Nothing

        ' Making the API call
        AxDalbeLioResource.NetShareEnum(strHost, vShares)

        ' Gets the table boundaries
        xLBound = LBound(vShares, 1)
        ' Dimension 1 holds the shares and dimension 2 their fields; the count below comes from
        ' these bounds, e.g. rows 0 to 4 give 5.
        xUBound = UBound(vShares, 1)
        yLBound = LBound(vShares, 2)
        yUBound = UBound(vShares, 2)

        ' Clears the ListView control
        ResultsLst.Items.Clear()

        ' Fill the list view control

        For x = xLBound To xUBound
            ' Creates the item
            objItem = New System.Windows.Forms.ListViewItem
            ' Fills the subitems of the row
            strCurrentValue = ""
            For y = yLBound To yUBound
                Select Case y
                    Case 0 ' Name
                        ' Column 0 must come first: it adds the row, and the later columns append
                        ' subitems to it.
                        strCurrentValue = vShares(x, y)
                        objItem = ResultsLst.Items.Add(strCurrentValue)
                    Case 1 ' Type
                        lngTemp = vShares(x, y)
                        GetTypeDescription(lngTemp, strCurrentValue)
                    Case 3 ' Max Users
                        lngTemp = vShares(x, y)
                        ' -1 stands for no user limit.
                        If (lngTemp = -1) Then
                            strCurrentValue = "Unlimited"
                        Else
                            strCurrentValue = CStr(lngTemp)
                        End If
                    Case Else ' Other columns
                        strCurrentValue = vShares(x, y)
                End Select
                ' Column 0 is the item text, so only the other fields become subitems, in header
                ' order.
                If (y <> 0) Then
                    objItem.SubItems.Add(strCurrentValue)
                End If
            Next
        Next

        ' Shows the number of shares
        Shares_total.Text = xUBound - xLBound + 1

        ' Update last update label
        LastUpdate.Text = "Last update: " & Date.Now.ToString

    End Sub

    ''' <summary>
    ''' CheckState converts to True for any state but Unchecked.
    ''' </summary>
    Private Sub AutoRefreshCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoRefreshCheck.CheckedChanged
        ' Enables or disables the host edit box
        If AutoRefreshCheck.CheckState Then
            Timer1.Enabled = True
            Start.Enabled = False
            HostEdit.Enabled = False
        Else
            Timer1.Enabled = False
            Start.Enabled = True
            HostEdit.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Unknown type codes yield an empty description.
    ''' </summary>
    Private Sub GetTypeDescription(ByVal lngType As Long, ByRef strDescr As String)
        Select Case lngType
            Case 0
                strDescr = "Disk drive"
            Case 1
                strDescr = "Print queue"
            Case 2
                strDescr = "Communication device"
            ' &H80000000 and &H80000003 are Integer literals, so they match the negative values
            ' -2147483648 and -2147483645.
            Case &H40000000
                strDescr = "A temporary share"
            Case &H80000000
                strDescr = "Special share for remote administration"
            Case &H80000003
                strDescr = "Interprocess communication (IPC)"
            Case Else
                strDescr = ""
        End Select
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Enumerates the shares when the timer fires
        EnumShares()
    End Sub
End Class
