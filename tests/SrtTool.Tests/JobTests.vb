' Windows Forms under Mono wants one thread, and Glb.Zoom is shared.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test drives MainWindow or SrtCollection through the calls its buttons make, then reads
''' results back from the caption list, the widest label or the scroll bar.
''' </summary>
Public Class JobTests

  ' Two captions, the second with two text lines, with Windows line endings.
  Const TwoCaptions As String = "1" & vbCrLf & "00:00:01,000 --> 00:00:03,500" & vbCrLf & "Hello" & vbCrLf & vbCrLf &
    "7" & vbCrLf & "00:01:00,000 --> 00:01:02,000" & vbCrLf & "First line" & vbCrLf & "Second line" & vbCrLf

  ''' <summary>
  ''' A new GUID name under the temp folder gives each call its own file, written as ISO-8859-1. The
  ''' files are not deleted.
  ''' </summary>
  Private Shared Function WriteFile(ByVal Text As String) As String
    Dim Filename As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".srt")
    File.WriteAllText(Filename, Text, Encoding.GetEncoding("iso-8859-1"))
    Return Filename
  End Function

  ''' <summary>
  ''' The window is never shown, yet loading runs RefreshCaptions, so each test starts with the same
  ''' two rows.
  ''' </summary>
  Private Shared Function OpenWindow() As MainWindow
    Dim Window As New MainWindow
    Window.OpenFile(WriteFile(TwoCaptions))
    Return Window
  End Function

  ''' <summary>
  ''' Cells come in the order RefreshCaptions adds them (number, time in, time out, length in ms,
  ''' text), joined with "|".
  ''' </summary>
  Private Shared Function Row(ByVal Window As MainWindow, ByVal Index As Integer) As String
    Dim Cells As New List(Of String)
    For Each Cell As ListViewItem.ListViewSubItem In Window.lvCaptions.Items(Index).SubItems
      Cells.Add(Cell.Text)
    Next
    Return String.Join("|", Cells)
  End Function

  <Fact>
  Public Sub OpenListsCaptions()
    Using Window As MainWindow = OpenWindow()
      Assert.Equal(2, Window.lvCaptions.Items.Count)
      Assert.Equal("1|00:00:01,000|00:00:03,500|2500|Hello", Row(Window, 0))
      ' The file numbers this caption 7, but the list shows 2, and its two text lines are joined
      ' by one space.
      Assert.Equal("2|00:01:00,000|00:01:02,000|2000|First line Second line", Row(Window, 1))
      ' A block with no text is dropped and does not run into the next one.
      Window.OpenFile(WriteFile("5" & vbCrLf & "00:00:00,100 --> 00:00:00,900" & vbCrLf & vbCrLf & TwoCaptions))
      Assert.Equal(2, Window.lvCaptions.Items.Count)
      Assert.Equal("1|00:00:01,000|00:00:03,500|2500|Hello", Row(Window, 0))
    End Using
  End Sub

  <Fact>
  Public Sub FailedLoadGivesItsErrorAndEmptiesTheCollection()
    Dim Srts As New SrtCollection
    Dim ErrorDescription As String = ""
    Assert.True(Srts.Load(WriteFile(TwoCaptions), ErrorDescription))
    ' This passes only while no file named missing.srt is in the temp folder.
    Assert.False(Srts.Load(Path.Combine(Path.GetTempPath(), "missing.srt"), ErrorDescription))
    Assert.Equal("The selected file could not be found.", ErrorDescription)
    ' The failed load empties the collection even though the load before it succeeded.
    Assert.Equal(0, Srts.Count)
    ' A time out that is not a time makes the load fail, here in a file with bare line feeds.
    Assert.False(Srts.Load(WriteFile("1" & vbLf & "00:00:01,000 --> later" & vbLf & "Hello" & vbLf), ErrorDescription))
    Assert.Equal("The file does not contain correct SRT data.", ErrorDescription)
  End Sub

  <Fact>
  Public Sub SaveWritesTheChosenEncodingAndRenumbers()
    Dim Srts As New SrtCollection
    Srts.Load(WriteFile(TwoCaptions.Replace("Hello", "Hej på dig")), "")
    ' ToString renumbers 7 to 2 and ends lines with Environment.NewLine, not the file's CrLf.
    Dim Saved As String = Srts.ToString()
    Dim NL As String = Environment.NewLine
    Assert.Equal("1" & NL & "00:00:01,000 --> 00:00:03,500" & NL & "Hej på dig" & NL & NL &
      "2" & NL & "00:01:00,000 --> 00:01:02,000" & NL & "First line" & NL & "Second line" & NL, Saved)
    Using Dialog As New DialogEncoding
      ' With radioSwe checked, "å" is written as one byte, which the "+ 4" comparison below relies
      ' on.
      Dialog.radioSwe.Checked = True
      Dim Latin1 As String = WriteFile("")
      File.WriteAllText(Latin1, Saved, Dialog.Encoding)
      Assert.Contains(CByte(&HE5), File.ReadAllBytes(Latin1))
      Dialog.radioUnicode.Checked = True
      Dim Utf8 As String = WriteFile("")
      File.WriteAllText(Utf8, Saved, Dialog.Encoding)
      ' UTF-8 adds a three byte mark and writes "å" as two bytes.
      Assert.Equal(File.ReadAllBytes(Latin1).Length + 4, File.ReadAllBytes(Utf8).Length)
      ' Loading the single-byte file again gives back the same text, so Load reads what this
      ' encoding wrote.
      Dim Again As New SrtCollection
      Assert.True(Again.Load(Latin1, ""))
      Assert.Equal(Saved, Again.ToString())
    End Using
  End Sub

  <Fact>
  Public Sub CustomEncodingNeedsASelection()
    Using Dialog As New DialogEncoding
      Dialog.Show()
      ' The selection is cleared before the custom option is chosen, so OK starts disabled.
      Dialog.cboEnc.SelectedIndex = -1
      Dialog.radioThisEncoding.Checked = True
      Assert.False(Dialog.btnOK.Enabled)
      ' Choosing any entry enables OK, and Encoding then has that entry's code page.
      Dialog.cboEnc.SelectedIndex = Dialog.cboEnc.Items.Count - 1
      Assert.True(Dialog.btnOK.Enabled)
      Assert.Equal(CType(Dialog.cboEnc.SelectedItem, EncodingInfo).CodePage, Dialog.Encoding.CodePage)
    End Using
  End Sub

  <Fact>
  Public Sub MoveByMilliseconds()
    Using Window As MainWindow = OpenWindow()
      ' Moving by -1500 ms takes 00:01:00,000 to 00:00:58,500, and the length stays 2000.
      Window.txtMove.Text = "-1500"
      Window.btnMove.PerformClick()
      Assert.Equal("2|00:00:58,500|00:01:00,500|2000|First line Second line", Row(Window, 1))
      ' Far before 00:00:00 and back again, past the timeline's width.
      Window.txtMove.Text = "-200000"
      Window.btnMove.PerformClick()
      Window.txtMove.Text = "200000"
      Window.btnMove.PerformClick()
      Assert.Equal("2|00:00:58,500|00:01:00,500|2000|First line Second line", Row(Window, 1))
    End Using
  End Sub

  <Fact>
  Public Sub ShiftLaterAndEarlier()
    Using Window As MainWindow = OpenWindow()
      ' The handlers pass whole numbers to Shift: one later click gives 60 + 2 = 62 s, then two
      ' earlier clicks give 62 - 4 = 58 s.
      Window.txtShift.Text = "2"
      Window.btnLater.PerformClick()
      Assert.Equal("2|00:01:02,000|00:01:04,000|2000|First line Second line", Row(Window, 1))
      Window.btnEarlier.PerformClick()
      Window.btnEarlier.PerformClick()
      Assert.Equal("2|00:00:58,000|00:01:00,000|2000|First line Second line", Row(Window, 1))
    End Using
  End Sub

  <Fact>
  Public Sub ScaleByPercentKeepsLength()
    Using Window As MainWindow = OpenWindow()
      Window.txtScale.Text = "1"
      ' 1 % of 60000 ms is 600 ms, of 1000 ms 10 ms.
      Window.btnScaleUp.PerformClick()
      Assert.Equal("1|00:00:01,010|00:00:03,510|2500|Hello", Row(Window, 0))
      Assert.Equal("2|00:01:00,600|00:01:02,600|2000|First line Second line", Row(Window, 1))
      Window.btnScaleDown.PerformClick()
      ' 1 % of 60600 ms is 606 ms, so scaling down gives 59994 and not the original 60000.
      Assert.Equal("2|00:00:59,994|00:01:01,994|2000|First line Second line", Row(Window, 1))
    End Using
  End Sub

  <Fact>
  Public Sub ShowsTheWidestCaption()
    Using Window As MainWindow = OpenWindow()
      ' "Second line" has 11 characters, so Widest counts single text lines rather than the
      ' 21-character joined text. Caption 2 is WidestIndex 1 plus 1.
      Assert.Equal("Widest: 11 characters, caption 2", Window.lblWidest.Text)
    End Using
  End Sub

  <Fact>
  Public Sub ZoomMovesTheTimeline()
    Using Window As MainWindow = OpenWindow()
      ' The timeline scrolls as far as the last caption, 60 s times the zoom.
      Window.cboZoom.SelectedItem = "20"
      Assert.Equal(1200, Window.hsbTimeline.Maximum - Window.hsbTimeline.LargeChange)
      Window.cboZoom.SelectedItem = "10"
      Assert.Equal(600, Window.hsbTimeline.Maximum - Window.hsbTimeline.LargeChange)
    End Using
  End Sub

End Class
