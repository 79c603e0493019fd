Public Class MainWindow

	Dim mSrts As New SrtCollection

	Private Sub MainWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Selecting the current zoom also draws the empty timeline.
		cboZoom.SelectedItem = Glb.Zoom.ToString()
	End Sub

	Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
		If dlgOpen.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
			OpenFile(dlgOpen.FileName)
		End If
	End Sub

	Friend Sub OpenFile(ByVal Filename As String)
		Dim ErrorDescription As String = ""
		If Not mSrts.Load(Filename, ErrorDescription) Then
			MessageBox.Show(Me, ErrorDescription, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
		End If
		' The list shows what the collection holds, which a failed load has cleared.
		RefreshCaptions()
	End Sub

	Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
		If dlgSave.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
			Using Dialog As New DialogEncoding
				If Dialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
					File.WriteAllText(dlgSave.FileName, mSrts.ToString(), Dialog.Encoding)
				End If
			End Using
		End If
	End Sub

	Private Sub btnMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMove.Click
		mSrts.Move(Val(txtMove.Text))
		RefreshCaptions()
	End Sub

	Private Sub btnEarlier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEarlier.Click
		mSrts.Shift(-CInt(Val(txtShift.Text)))
		RefreshCaptions()
	End Sub

	Private Sub btnLater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLater.Click
		mSrts.Shift(CInt(Val(txtShift.Text)))
		RefreshCaptions()
	End Sub

	Private Sub btnScaleUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScaleUp.Click
		' The field is in percent, ScaleUp takes a fraction: 1 gives 0.01.
		mSrts.ScaleUp(Val(txtScale.Text) / 100)
		RefreshCaptions()
	End Sub

	Private Sub btnScaleDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScaleDown.Click
		mSrts.ScaleDown(Val(txtScale.Text) / 100)
		RefreshCaptions()
	End Sub

	Private Sub cboZoom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboZoom.SelectedIndexChanged
		Glb.Zoom = Val(cboZoom.Text)
		RefreshTimeline()
	End Sub

	Private Sub RefreshCaptions()
		lvCaptions.BeginUpdate()
		lvCaptions.Items.Clear()
		For i As Integer = 0 To mSrts.Count - 1
			Dim Item As Srt = mSrts(i)
			' Captions are numbered from 1 in list order, as a save writes them.
			lvCaptions.Items.Add(New ListViewItem(New String() {(i + 1).ToString(), Item.TimeInToString(), Item.TimeOutToString(), Item.Length.ToString(), (Item.Line1 & " " & Item.Line2).Trim()}))
		Next
		lvCaptions.EndUpdate()
		If mSrts.Count > 0 Then
			lblWidest.Text = "Widest: " & mSrts.Widest & " characters, caption " & (mSrts.WidestIndex + 1)
		Else
			lblWidest.Text = ""
		End If
		RefreshTimeline()
	End Sub

	Private Sub RefreshTimeline()
		' The scroll bar counts pixels and opens with the last caption in the middle. It reaches below
		' 0 when captions are moved before 00:00:00.
		Dim Last As Integer = 0
		If mSrts.Count > 0 Then Last = CInt(mSrts(mSrts.Count - 1).XPosInTimeline)
		Dim TimelineWidth As Integer = Math.Max(1, picTimeline.Width)
		hsbTimeline.Minimum = Math.Min(0, Last)
		hsbTimeline.Maximum = Last + TimelineWidth
		hsbTimeline.LargeChange = TimelineWidth
		hsbTimeline.Value = Math.Max(hsbTimeline.Minimum, Last - TimelineWidth \ 2)
		picTimeline.Invalidate()
	End Sub

	Private Sub hsbTimeline_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hsbTimeline.ValueChanged
		picTimeline.Invalidate()
	End Sub

	Private Sub picTimeline_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picTimeline.Paint
		' Each caption is a bar from its start, Length / 1000 * Glb.Zoom pixels wide.
		For Each Item As Srt In mSrts
			e.Graphics.FillRectangle(Brushes.SteelBlue, CSng(Item.XPosInTimeline - hsbTimeline.Value), 8, CSng(Item.Length / 1000 * Glb.Zoom), picTimeline.Height - 16)
		Next
	End Sub

End Class
