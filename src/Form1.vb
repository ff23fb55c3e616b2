''' <summary>
''' Restores voltage, current and VISA address from My.Settings when the form loads, and stores them
''' back when it closes. Set sends a voltage command and then a current command to the instrument at
''' that address, and Off sends zero for both. SendCommand opens and closes its own VISA session for
''' each command. A failed command is reported in a message box, and the second command is still
''' sent.
''' </summary>
Public Class Form1
    Private creditStr As String = "(C) Sample Maker 2023"
    ''' <summary>
    ''' Both prefixes end with a space so the value follows directly, e.g. "VSET 12.5V".
    ''' </summary>
    Private vsetStr As String = "VSET "
    Private isetStr As String = "ISET "
    

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    Private Sub LoadSettings()
        Try
            ' My.Settings から設定値を読み込む
            ' A stored value outside 0 to 51.5 makes this assignment throw, and the Catch then
            ' skips the remaining lines, keeping designer defaults.
            Me.NudVolt.Value = My.Settings.setVoltagee
            Me.NudCurrent.Value = My.Settings.setCurrent
            Me.TbVisaAddress.Text = My.Settings.visaAddressString

        Catch ex As Exception
            ' エラーが発生した場合の処理
        End Try
    End Sub

    Private Sub SaveSettings()
        Try
            ' My.Settings へ設定の保存
            My.Settings.setVoltagee = NudVolt.Value
            My.Settings.setCurrent = NudCurrent.Value
            My.Settings.visaAddressString = TbVisaAddress.Text
        Catch ex As Exception
            ' エラーが発生した場合の処理
        End Try
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveSettings()
    End Sub

    Private Sub SendCommand(ByVal visaAddress As String, ByVal visaCommandString As String)
        Try
            Dim rm As Integer = 0
            Dim status As Integer
            Dim vi As Integer = 0
            status = visa32.viOpenDefaultRM(rm)
            ' This replaces the viOpenDefaultRM status, so only the open and write results decide
            ' OK or NG.
            status = visa32.viOpen(rm, visaAddress, 0, 0, vi)

            ' Each command ends with a line feed; it is written only when the session opened, and
            ' OK needs both to return VI_SUCCESS.
            If status = visa32.VI_SUCCESS Then status = visa32.viPrintf(vi, visaCommandString + ControlChars.Lf)

            If status = visa32.VI_SUCCESS Then
                Debug.Print("OK")
            Else
                Debug.Print("NG")
                MessageBox.Show(visaAddress & ", " & visaCommandString, "NG")
            End If

            ' The session is closed first and then the resource manager, on both the OK and NG
            ' paths.
            visa32.viClose(vi)
            visa32.viClose(rm)

        Catch ex As Exception
            Debug.Print("ERROR, " & Now.ToString("HH:mm:ss") & ", " & visaAddress & ", " & visaCommandString)
            MessageBox.Show(visaAddress & ", " & visaCommandString & ", " & ex.Message, "ERROR")
        End Try

    End Sub

    Private Sub BtnSet_Click(sender As Object, e As EventArgs) Handles BtnSet.Click

        ' Value.ToString follows the current culture, e.g. 12.5 gives "VSET 12.5V".
        SendCommand(TbVisaAddress.Text, vsetStr & NudVolt.Value.ToString & "V")
        ' This is a separate session, sent even when the voltage command reported NG.
        SendCommand(TbVisaAddress.Text, isetStr & NudCurrent.Value.ToString & "A")
    End Sub

    Private Sub BtnOff_Click(sender As Object, e As EventArgs) Handles BtnOff.Click
        ' Off sends zero voltage and zero current through the same path as Set.
        SendCommand(TbVisaAddress.Text, vsetStr & "0V")
        SendCommand(TbVisaAddress.Text, isetStr & "0A")
    End Sub

End Class
