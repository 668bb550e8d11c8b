'按下 frmMain 的按钮，检查命令的使能状态和消息框显示的结果
Public Class FormTests
	'按下按钮，读出它打开的消息框的文字 (Mono 保存在 msgbox_text 中) 并关闭消息框
	Private Shared Function ClickAndRead(ByVal cmd As Button) As String
		' Stays Nothing when no message box with msgbox_text opens, so the assertions on it then
		' fail.
		Dim strText As String = Nothing
		Dim tmr As New Timer With {.Interval = 50}
		' The handler runs on the UI thread on each tick. If the button's handler shows a modal
		' message box, that box's message loop keeps the ticks coming, and closing the box lets
		' PerformClick return.
		AddHandler tmr.Tick, Sub()
			For Each frm As Form In Application.OpenForms
				Dim fld As FieldInfo = frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
				If fld IsNot Nothing Then
					strText = fld.GetValue(frm)
					tmr.Stop()
					frm.Close()
					Exit For
				End If
			Next
		End Sub
		' Started before the click, since a modal box would block PerformClick until the box
		' closes.
		tmr.Start()
		cmd.PerformClick()
		' Also stops the timer when no box was found.
		tmr.Dispose()
		Return strText
	End Function

	'显示窗体并创建对象
	Private Shared Function NewFormWithObject() As frmMain
		NewFormWithObject = New frmMain
		' PerformClick raises Click only on a button that can be selected, which needs a visible
		' form, so Show comes first.
		NewFormWithObject.Show()
		NewFormWithObject.cmdNew.PerformClick()
	End Function

	<Fact> Public Sub Start_EnablesOnlyCreateCommands()
		Using frm As New frmMain
			frm.Show()
			' And holds only if each command is enabled; in the next line, Or fails if any one is.
			Assert.True(frm.cmdNew.Enabled And frm.cmdCreate.Enabled)
			Assert.False(frm.cmdUse.Enabled Or frm.cmdClone.Enabled Or frm.cmdProj.Enabled Or frm.cmdDelete.Enabled)
		End Using
	End Sub

	<Fact> Public Sub NewThenDelete_TogglesObjectCommands()
		Using frm As frmMain = NewFormWithObject()
			Assert.False(frm.cmdNew.Enabled)
			Assert.True(frm.cmdUse.Enabled And frm.cmdClone.Enabled And frm.cmdProj.Enabled And frm.cmdDelete.Enabled)
			frm.cmdDelete.PerformClick()
			Assert.True(frm.cmdNew.Enabled)
			Assert.False(frm.cmdUse.Enabled Or frm.cmdClone.Enabled Or frm.cmdProj.Enabled Or frm.cmdDelete.Enabled)
		End Using
	End Sub

	<Fact> Public Sub Use_ShowsMeridianArcOnThreeEllipsoids()
		Using frm As frmMain = NewFormWithObject()
			Dim strText As String = ClickAndRead(frm.cmdUse)
			' LatToNorth(π/2) is the equator-to-pole meridian arc, computed here for each of the
			' three ellipsoids.
			Assert.Contains("10,001,965.729(WGS-84)", strText)
			Assert.Contains("10,002,137.498(克氏椭球)", strText)
			Assert.Contains("10,001,970.421(IAG-75)", strText)
		End Using
	End Sub

	<Fact> Public Sub Clone_AfterUse_ShowsMeanRadiusOnEachCopysEllipsoid()
		Using frm As frmMain = NewFormWithObject()
			ClickAndRead(frm.cmdUse) '留下 IAG-75 椭球
			Dim strText As String = ClickAndRead(frm.cmdClone)
			' By RAvg's formula, the mean radius at 0 is the semi-minor axis, a·√(1−e²), which is
			' 6,356,752.314 m for WGS-84.
			Assert.Contains(vbCrLf & "0" & vbTab & "6,356,752.314" & vbTab & "6,356,755.288", strText)
			' At 90 the mean radius becomes a/√(1−e²), which is 6,399,593.626 m for WGS-84.
			Assert.EndsWith(vbCrLf & "90" & vbTab & "6,399,593.626" & vbTab & "6,399,596.652", strText)
		End Using
	End Sub

	<Fact> Public Sub Proj_AfterUse_ProjectsConicOnWgs84()
		Using frm As frmMain = NewFormWithObject()
			ClickAndRead(frm.cmdUse) '留下 IAG-75 椭球
			Assert.Equal("N=5,210,331.659" & vbCrLf & "E=79,795.668", ClickAndRead(frm.cmdProj))
		End Using
	End Sub

	<Fact> Public Sub Create_LateBoundObjectUsesWgs84()
		Using frm As New frmMain
			frm.Show()
			' cmdCreate is enabled at start, so no object has to be made first.
			Assert.Equal("赤道到北极的距离(WGS 84 椭球)=10,001,965.729", ClickAndRead(frm.cmdCreate))
		End Using
	End Sub
End Class
