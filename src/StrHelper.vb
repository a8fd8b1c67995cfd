' Small lookups for other modules: AskUser returns a DialogResult as an Integer, and the two
' converters map interface executables to BotInterface numbers, sending unknown input to 0 or
' start.exe.
Imports System.Windows.Forms

Module StrHelper
    Public Function AskUser(ByVal msg As String, ByVal title As String) As Integer
        Return CInt(MessageBox.Show(msg, title, MessageBoxButtons.YesNo, MessageBoxIcon.Question))
    End Function

    Public Function NumToInterface(ByVal NumInt As Integer) As String
        Select Case NumInt
            Case 0
                Return "start.exe"
            Case 1
                Return "wxstart.exe"
            Case 2
                Return "vxstart.exe"
            Case Else
                Return "start.exe"
        End Select
    End Function

    ''' <summary>
    ''' Matching is case-sensitive, so "Start.exe" maps to 0.
    ''' </summary>
    Public Function StrToInterfaceNum(ByVal StrInt As String) As Integer
        Select Case StrInt
            Case "start.exe"
                Return 0
            Case "wxstart.exe"
                Return 1
            Case "vxstart.exe"
                Return 2
            Case Else
                Return 0
        End Select
    End Function
End Module
