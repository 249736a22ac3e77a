' Holds the main form's state as fields only: a flag and fret string for each string-count
' variant, position and margin counters, key-state flags and input-box results, each starting at
' its Visual Basic default (False, zero or Nothing).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form


    Dim FileTitle As String
    ''' <summary>
    ''' In Visual Basic the trailing type applies to every name in the list, so PX and PY are both
    ''' Single.
    ''' </summary>
    Public PX, PY As Single
    Public PSize As String

    Dim saveFileName As String
    Private strCommandLine As String

    Public ShowButtons As Boolean
    Public twmfile As Boolean

    ''' <summary>
    ''' Each Boolean below is paired with the String declared after it, one pair per variant from
    ''' fourB through twelveG.
    ''' </summary>
    Public fourB As Boolean
    Public fourBfrets As String
    Public fiveB As Boolean
    Public fiveBfrets As String
    Public sixB As Boolean
    Public sixBfrets As String
    Public sixG As Boolean
    Public sixGfrets As String
    Public sevenB As Boolean
    Public sevenBfrets As String
    Public sevenG As Boolean
    Public sevenGfrets As String
    Public eightB As Boolean
    Public eightBfrets As String
    Public eightG As Boolean
    Public eightGfrets As String
    Public twelveB As Boolean
    Public twelveBfrets As String
    Public twelveG As Boolean
    Public twelveGfrets As String

    Public PositionStart As Integer
    Public PositionEnd As Boolean

    Public StaffEnd As Integer

    Public numofstrings As Single
    Public numoffret As Single
    Public stringopennote As String

    ''' <summary>
    ''' As Boolean covers all four names, so each button flag starts as False.
    ''' </summary>
    Public Button1, Button2, Button3, Button4 As Boolean
    Public Backspace As Boolean
    Public SpaceString As String
    Public chrsize As Integer
    Dim ChkKey As Boolean
    Dim CtrlKey As Boolean
    Public Delete As Boolean

    Dim FN As String
    Public fretnumber As String

    Public InputBoxCheck As String
    Public InputBoxResult As Boolean
    Public KeyType As String

    Public MarginRL As Integer
    Public Pos As Integer
    Public Space As Boolean

    Dim T1 As Integer
    Dim T2 As Integer
    Dim T3 As Integer
    Dim T4 As String

    Dim TabString As String
    Public TabWidth As Integer

    Public PositionHolder As Integer
    Public Repeatstart As Single

    Public MovingZ As Single

    Public PlayingNotes As String

    Public Test As String

    ''' <summary>
    ''' Designer-pattern container for components owned by the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

End Class
