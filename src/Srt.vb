' Holds one subtitle caption: an index, a start and end time, and up to two text lines. Times are
' dates on a fixed day, so only the time of day matters. Every assignment through TimeIn or
' TimeOut recomputes the cached Length in milliseconds, which is why the methods here set times
' through the properties rather than the fields. Parse fills a caption from one block of lines,
' and ToString writes it back in the same layout. Move, Shift, ScaleUp and ScaleDown add one
' offset to both times, so the duration stays the same.
Partial Public Class Srt
  Private mTimeIn As Date
  Private mTimeOut As Date
  Private mLine1 As String
  Private mLine2 As String
  Private mLength As Long
  Private mIndex As Integer

  Public Property Index() As Integer
    Get
      Return mIndex
    End Get
    Set(ByVal value As Integer)
      mIndex = value
    End Set
  End Property

  ''' <summary>
  ''' The longer of the two text lines, which the collection compares to find its widest caption.
  ''' </summary>
  Public ReadOnly Property Characters() As Integer
    Get
      Return Math.Max(mLine1.Length, mLine2.Length)
    End Get
  End Property

  ''' <summary>
  ''' The date part is dropped and milliseconds follow a comma, e.g. 1:02:03 and 4 ms becomes
  ''' "01:02:03,004".
  ''' </summary>
  Public Shared Function TimeStampToString(ByVal Time As Date) As String
    Return Time.Hour.ToString("00") & ":" & Time.Minute.ToString("00") & ":" & Time.Second.ToString("00") & "," & Time.Millisecond.ToString("000")
  End Function

  Public Function TimeInToString() As String
    Return TimeStampToString(TimeIn)
  End Function

  Public Function TimeOutToString() As String
    Return TimeStampToString(TimeOut)
  End Function

  Public ReadOnly Property Length() As Long
    Get
      Return mLength
    End Get
  End Property

  Private Sub RefreshLength()
    ' Zero when TimeOut is not after TimeIn; in 00:00:01,000 and out 00:00:03,500 gives 2500.
    If TimeOut > TimeIn Then
      mLength = CLng(TimeOut.Subtract(TimeIn).TotalMilliseconds)
    Else
      mLength = 0
    End If
  End Sub

  Public Property TimeIn() As Date
    Get
      Return mTimeIn
    End Get
    Set(ByVal value As Date)
      mTimeIn = value
      RefreshLength()
    End Set
  End Property

  Public Property TimeOut() As Date
    Get
      Return mTimeOut
    End Get
    Set(ByVal value As Date)
      mTimeOut = value
      RefreshLength()
    End Set
  End Property

  Public Property Line1() As String
    Get
      Return mLine1
    End Get
    Set(ByVal value As String)
      mLine1 = value
    End Set
  End Property

  Public Property Line2() As String
    Get
      Return mLine2
    End Get
    Set(ByVal value As String)
      mLine2 = value
    End Set
  End Property

  Public Sub SetText(ByVal Line1 As String)
    mLine1 = Line1
    mLine2 = ""
  End Sub

  Public Sub SetText(ByVal Line1 As String, ByVal Line2 As String)
    mLine1 = Line1
    mLine2 = Line2
  End Sub

  Public Sub SetTimeIn(ByVal H As Integer, ByVal M As Integer, ByVal S As Integer, ByVal Ms As Integer)
    ' The time of day on 1 Jan 2000, the day XPosInTimeline counts from.
    TimeIn = New Date(2000, 1, 1, H, M, S, Ms)
  End Sub

  Public Sub SetTimeOut(ByVal H As Integer, ByVal M As Integer, ByVal S As Integer, ByVal Ms As Integer)
    TimeOut = New Date(2000, 1, 1, H, M, S, Ms)
  End Sub

  Public Function ParseTime(ByVal S As String) As Boolean
    Try
      ' Splitting on colon, comma, dash, greater-than and space with empties removed turns
      ' "00:00:01,000 --> 00:00:03,500" into eight numbers. Any failure returns False, and TimeIn
      ' may already be set if only the second half fails.
      Dim Times() As String = S.Split(":,-> ".ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
      SetTimeIn(Integer.Parse(Times(0)), Integer.Parse(Times(1)), Integer.Parse(Times(2)), Integer.Parse(Times(3)))
      SetTimeOut(Integer.Parse(Times(4)), Integer.Parse(Times(5)), Integer.Parse(Times(6)), Integer.Parse(Times(7)))
      Return True
    Catch ex As Exception
      Return False
    End Try
  End Function

  Friend Function Parse(ByVal Lines As List(Of String)) As Boolean
    ' Lines(0) holds the index and is ignored, Lines(1) the times, Lines(2) and Lines(3) the text;
    ' further lines are discarded.
    If Lines.Count > 2 Then
      If ParseTime(Lines(1)) Then
        If Lines.Count = 3 Then
          SetText(Lines(2))
        Else
          SetText(Lines(2), Lines(3))
        End If
        Return True
      Else
        Return False
      End If
    Else
      Return False
    End If
  End Function

  Public Sub Move(ByVal OffsetMs As Double)
    TimeIn = TimeIn.AddMilliseconds(OffsetMs)
    TimeOut = TimeOut.AddMilliseconds(OffsetMs)
  End Sub

  Public ReadOnly Property XPosInTimeline() As Double
    Get
      Try
        ' Seconds since midnight of the reference day, times Glb.Zoom; any exception gives 0.
        Return TimeIn.Subtract(New Date(2000, 1, 1, 0, 0, 0)).TotalSeconds * Glb.Zoom
      Catch ex As Exception
        Return 0
      End Try
    End Get
  End Property

  Public ReadOnly Property CurrentPositionMs() As Double
    Get
      Return TimeIn.Subtract(New Date(2000, 1, 1, 0, 0, 0)).TotalMilliseconds
    End Get
  End Property

  Public Sub Shift(ByVal Seconds As Integer)
    ' Whole seconds only; a negative value moves the caption earlier.
    Dim S As New TimeSpan(0, 0, 0, Seconds, 0)
    TimeIn = TimeIn.Add(S)
    TimeOut = TimeOut.Add(S)
  End Sub

  Public Sub ScaleUp(ByVal Percent As Double)
    Try
      ' The offset grows with the start position: a start of 10,000 ms and Percent 0.1 moves both
      ' times 1000 ms later, so Percent is a fraction. Exceptions are ignored.
      Dim Offset As Double = CurrentPositionMs * Percent
      Move(Offset)
    Catch ex As Exception
    End Try
  End Sub

  Public Sub ScaleDown(ByVal Percent As Double)
    Try
      ' Mirrors ScaleUp: 10,000 ms with 0.1 moves both times to 1000 ms earlier.
      Dim Offset As Double = CurrentPositionMs * Percent
      Move(-Offset)
    Catch ex As Exception
    End Try
  End Sub

  Public Overrides Function ToString() As String
    Dim SB As New System.Text.StringBuilder
    ' Index is written as stored; the collection renumbers it before writing. Empty text lines are
    ' left out.
    SB.AppendLine(Index.ToString())
    SB.AppendLine(TimeInToString() & " --> " & TimeOutToString())
    If Line1 <> "" Then SB.AppendLine(Line1)
    If Line2 <> "" Then SB.AppendLine(Line2)
    Return SB.ToString()
  End Function

End Class
