' Stand-in for the VISA library (visa32) and the HP 6032A power supply behind it: neither a VISA
' DLL nor a GPIB instrument can be had here. Only the members Form1 calls. A command written to
' an open instrument session is printed to standard output as "<address> <- <text>".
Public Module visa32

    Public Const VI_SUCCESS As Integer = 0
    Private Const VI_ERROR_INV_OBJECT As Integer = &HBFFF000E
    Private Const VI_ERROR_INV_RSRC_NAME As Integer = &HBFFF0012

    ' Open sessions: a resource manager maps to Nothing, an instrument session to its address.
    Private ReadOnly sessions As New Dictionary(Of Integer, String)
    Private lastSession As Integer

    Private Function OpenSession(address As String) As Integer
        lastSession += 1
        sessions(lastSession) = address
        Return lastSession
    End Function

    Public Function viOpenDefaultRM(ByRef sesn As Integer) As Integer
        sesn = OpenSession(Nothing)
        Return VI_SUCCESS
    End Function

    Public Function viOpen(ByVal sesn As Integer, ByVal viDesc As String, ByVal mode As Integer, ByVal timeout As Integer, ByRef vi As Integer) As Integer
        Dim address As String = Nothing
        If Not sessions.TryGetValue(sesn, address) OrElse address IsNot Nothing Then Return VI_ERROR_INV_OBJECT
        If Not System.Text.RegularExpressions.Regex.IsMatch(viDesc, "^[A-Z]+\d*(::[^:]+)*::INSTR$", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
            Return VI_ERROR_INV_RSRC_NAME
        End If
        vi = OpenSession(viDesc)
        Return VI_SUCCESS
    End Function

    Public Function viPrintf(ByVal vi As Integer, ByVal writeFmt As String) As Integer
        Dim address As String = Nothing
        If Not sessions.TryGetValue(vi, address) OrElse address Is Nothing Then Return VI_ERROR_INV_OBJECT
        Console.Out.Write(address & " <- " & writeFmt)
        Return VI_SUCCESS
    End Function

    Public Function viClose(ByVal vi As Integer) As Integer
        Return If(sessions.Remove(vi), VI_SUCCESS, VI_ERROR_INV_OBJECT)
    End Function

End Module
