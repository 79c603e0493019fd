' Loads an SRT subtitle file into a list of Srt captions, applies time edits to each one, and
' writes the list back as SRT text. Load reads the file as ISO-8859-1 and splits it into lines.
' Parse then groups those lines into blocks separated by blank lines, and each block is parsed by
' its own Srt. Widest and WidestIndex change only in RefreshWidest, so they can be stale after Add
' or edits until it is called again.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Public Class SrtCollection
  Inherits CollectionBase

  Private mWidest As Integer = 0
  Private mWidestIndex As Integer

  Public Sub Move(ByVal OffsetMs As Double)
    For Each Item As Srt In Me
      Item.Move(OffsetMs)
    Next
  End Sub

  Public Function Add(ByVal S As Srt) As Integer
    Return MyBase.List.Add(S)
  End Function

  Default Public ReadOnly Property Item(ByVal Index As Integer) As Srt
    Get
      Return CType(MyBase.List(Index), Srt)
    End Get
  End Property

  Public ReadOnly Property Widest() As Integer
    Get
      Return mWidest
    End Get
  End Property

  Public ReadOnly Property WidestIndex() As Integer
    Get
      Return mWidestIndex
    End Get
  End Property

  ''' <summary>
  ''' Strict greater-than keeps the first of equally wide captions: widths 5, 8, 8 give Widest 8 and
  ''' WidestIndex 1.
  ''' </summary>
  Public Sub RefreshWidest()
    mWidest = 0
    mWidestIndex = 0
    If Count > 0 Then
      For i As Integer = 0 To Me.Count - 1
        If Item(i).Characters > mWidest Then
          mWidestIndex = i
          mWidest = Item(i).Characters
        End If
      Next
    End If
  End Sub

  Public Function Load(ByVal Filename As String, ByRef ErrorDescription As String) As Boolean
    ' Clearing first means a failed load leaves only the captions parsed before the failure.
    ' ErrorDescription is empty on success.
    Clear()
    ErrorDescription = ""
    Try
      Dim FI As New FileInfo(Filename)
      If FI.Exists Then
        Dim S As String = ""
        Using SR As StreamReader = New StreamReader(FI.FullName, Encoding.GetEncoding("iso-8859-1"))
          S = SR.ReadToEnd
          SR.Close()
        End Using
        ' The trailing newline makes the split end with an empty string, which flushes the last
        ' block in Parse; without it the final caption would be lost.
        If Not S.EndsWith(vbCrLf) Then S &= vbCrLf
        Dim A() As String = Regex.Split(S, "\r\n|\r|\n")
        If Parse(A) Then
          RefreshWidest()
          Return True
        Else
          ErrorDescription = "The file does not contain correct SRT data."
          Return False
        End If
      Else
        ErrorDescription = "The selected file could not be found."
        Return False
      End If
    Catch ex As Exception
      ErrorDescription = ex.Message
      Return False
    End Try
  End Function

  Private Function Parse(ByVal Lines() As String) As Boolean
    ' No input, or fewer than three lines, counts as success with no captions.
    If Lines Is Nothing Then Return True
    If Lines.Count < 3 Then Return True
    Dim TempList As New List(Of String)()

    For i As Integer = 0 To Lines.Count - 1
      If Lines(i) = "" Then
        ' A caption is built only once the block holds an index, a time line and at least one text
        ' line. A shorter block is dropped.
        If TempList.Count > 2 Then
          Dim NewSrt As Srt = New Srt
          ' One bad time line stops the whole parse.
          If NewSrt.Parse(TempList) Then Add(NewSrt) Else Return False
        End If
        TempList = New List(Of String)()
      Else
        TempList.Add(Lines(i))
      End If
    Next
    Return True
  End Function

  Public Sub ScaleUp(ByVal Percent As Double)
    For Each Item As Srt In Me
      Item.ScaleUp(Percent)
    Next
  End Sub

  Public Sub ScaleDown(ByVal Percent As Double)
    For Each Item As Srt In Me
      Item.ScaleDown(Percent)
    Next
  End Sub

  Public Sub Shift(ByVal Seconds As Integer)
    For Each Item As Srt In Me
      Item.Shift(Seconds)
    Next
  End Sub

  Public Overrides Function ToString() As String
    ' Renumbering from 1 changes each caption's stored Index.
    Dim I As Integer = 0
    Dim SB As New StringBuilder()
    For Each Item As Srt In Me
      I += 1
      Item.Index = I
      ' Each caption text already ends with a newline, so AppendLine adds the blank separator
      ' line; the last caption, found by reference, gets none.
      If Item Is Me.Item(Me.Count - 1) Then
        SB.Append(Item.ToString())
      Else
        SB.AppendLine(Item.ToString())
      End If
    Next
    Return SB.ToString()
  End Function

End Class
