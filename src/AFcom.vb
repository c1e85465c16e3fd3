''' <summary>
''' Lets the user pick a serial port from ListBox1 and apply it to form A's SerialPort1, then save
''' the choice. Each time the form is activated, the refresh handler runs Get_PortName and
''' preselects an entry. OK calls COM_change and then closes the form. F4 in COMSelect and Cancel
''' close it without applying anything.
''' </summary>
Public Class AFcom
    Private Sub AFcom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
       
    End Sub

    Private Sub AFcom_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' The refresh runs on every activation, not only the first, so the list and selection are
        ' rebuilt whenever the form regains focus.
        Call BNrefind_Click(sender, e)
    End Sub

    Private Sub COMSelect_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles COMSelect.KeyDown
        If e.KeyCode = Keys.F4 Then Call Me.Close()
    End Sub

    Private Sub COMSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COMSelect.SelectedIndexChanged

    End Sub

    Private Sub BNok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNok.Click
        Call COM_change()
        Me.Close()
    End Sub

    Sub COM_change()
        Dim Str As String
        ' With nothing selected, the port is left as it is, and OK still closes the form.
        If Me.ListBox1.SelectedIndex = -1 Then Exit Sub
        Try
            Str = Me.ListBox1.Text
            ' The port is closed first because SerialPort.PortName cannot be changed while the
            ' port is open.
            Uart.COMclose()
            A.SerialPort1.PortName = Str
            A.COMStatus.Text = Str
            ' Only the number is saved, so "COM3" is stored as "3".
            SaveComport = Str.Replace("COM", "")
            Setting_Resave()
        Catch ex As Exception
            ' Any failure in the steps above shows message 1220, but steps that already ran are
            ' not undone.
            FormMsgBox(ProgName, 2, LangStr(1220), 300, 160)
        End Try

    End Sub

    Private Sub BNrefind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNrefind.Click
        Get_PortName()
        With Me.ListBox1
            Select Case .Items.Count
                ' With two ports, COM1 is skipped when it is listed first: ("COM1","COM4") selects
                ' COM4, while ("COM2","COM5") selects COM2.
                Case = 2
                    If .Items.Item(0) = "COM1" Then
                        .SelectedIndex = 1
                    Else
                        .SelectedIndex = 0
                    End If
                    Me.BNok.Enabled = True
                    Me.BNok.Focus()
                Case = 0
                    Me.BNrefind.Focus()
                ' This covers one port and three or more ports; if none matches the current
                ' PortName, nothing gets selected.
                Case Else
                    Dim Station As Integer = -1
                    For Each PortItem As String In .Items
                        Station += 1
                        If PortItem = A.SerialPort1.PortName Then
                            .SelectedIndex = Station
                            Exit For
                        End If
                    Next
                    .Focus()
            End Select
        End With
    End Sub

    Private Sub BNcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNcancel.Click
        Me.Close()
    End Sub
End Class
