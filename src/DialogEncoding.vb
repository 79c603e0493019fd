' Lets the user pick a text encoding: UTF-8, ISO-8859-1, or any code page the framework lists.
' Load fills the combo box with EncodingInfo items. Every radio or list change calls
' CheckOKEnabled, so OK is enabled only for a choice that resolves. After an OK result the caller
' reads the Encoding property.
Imports System.Text

Public Class DialogEncoding

	''' <summary>
	''' Stays False until the form is shown, so selecting index 0 during Load does not check
	''' radioThisEncoding.
	''' </summary>
	Dim mInitialized As Boolean = False

	Private Sub DialogEncoding_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		' Fyll ComboBox med alla kodsidor. 
		cboEnc.Items.Clear()
		' Items are EncodingInfo objects, so the list shows DisplayName while the Encoding
		' property reads back the CodePage.
		cboEnc.DisplayMember = "DisplayName"

		Dim ei As EncodingInfo
		For Each ei In Encoding.GetEncodings()
			cboEnc.Items.Add(ei)
		Next

		If cboEnc.Items.Count > 0 Then
			cboEnc.SelectedIndex = 0
		End If

	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		If CheckOKEnabled() Then
			' This is set only when CheckOKEnabled passes, which also covers a click on a button
			' that is still enabled.
			DialogResult = Windows.Forms.DialogResult.OK
		End If
	End Sub

	Private Sub radioUnicode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioUnicode.CheckedChanged
		CheckOKEnabled()
	End Sub

	Private Sub radioSwe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioSwe.CheckedChanged
		CheckOKEnabled()
	End Sub

	Private Sub radioThisEncoding_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioThisEncoding.CheckedChanged
		CheckOKEnabled()
	End Sub

	Private Sub cboEnc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEnc.SelectedIndexChanged
		If mInitialized Then
			If Not cboEnc.SelectedItem Is Nothing Then
				' Väljer automatiskt radioknappen när en av kodsidorna väljs i listan.
				radioThisEncoding.Checked = True
			End If
		End If
		CheckOKEnabled()
	End Sub

	''' <returns>True om ok-knappen nu är påslagen.</returns>
	Private Function CheckOKEnabled() As Boolean
		If radioUnicode.Checked Then
			btnOK.Enabled = True
		ElseIf radioSwe.Checked Then
			btnOK.Enabled = True
		ElseIf radioThisEncoding.Checked Then
			If cboEnc.SelectedItem Is Nothing Then
				btnOK.Enabled = False
			Else
				btnOK.Enabled = True
			End If
		Else
			btnOK.Enabled = False
		End If
		' Only btnOK_Click uses the return value; the other callers just refresh the button state.
		Return btnOK.Enabled
	End Function

	Private Sub DialogEncoding_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
		mInitialized = True
	End Sub

	Public ReadOnly Property Encoding() As Encoding
		Get
			If radioUnicode.Checked Then
				Return Encoding.UTF8
			ElseIf radioSwe.Checked Then
				Return Encoding.GetEncoding("iso-8859-1")
			ElseIf radioThisEncoding.Checked Then
				If cboEnc.SelectedItem Is Nothing Then
					Return Encoding.UTF8
				Else
					' For example, an item with code page 1252 yields Encoding.GetEncoding(1252).
					Return Encoding.GetEncoding(CType(cboEnc.SelectedItem, EncodingInfo).CodePage)
				End If
			Else
				' Borde ej inträffa.
				Return Encoding.UTF8
			End If
		End Get
	End Property

End Class
