' The jobs of the program, through its real forms as Sub Main joins them, on pictures made in a
' temporary folder. The forms are shared, so the tests stay in this one class, which xunit runs
' one test at a time; each puts back what it moves.
Public Class JobTests
	Implements IDisposable

	''' <summary>
	''' xunit builds a new instance for each test, so each test gets a fresh, randomly named folder,
	''' which Dispose deletes with everything in it.
	''' </summary>
	Private ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
	''' <summary>
	''' DefInstance returns the same form to every test until it is disposed, which is why each test
	''' must undo what it changes.
	''' </summary>
	Private ReadOnly Pict As frmPict = frmPict.DefInstance
	Private ReadOnly Main As frmMain = frmMain.DefInstance

	Public Sub New()
		' Only the picture form is shown here, yet the first test expects Main to be visible as
		' well.
		Pict.Show()
		IO.Directory.CreateDirectory(Folder)
		MakePicture("a.bmp", 30, 20, Imaging.ImageFormat.Bmp)
		MakePicture("b.jpg", 40, 30, Imaging.ImageFormat.Jpeg)
		MakePicture("c.gif", 50, 40, Imaging.ImageFormat.Gif)
		' OpeningAFolderAndPickingADriveMoveTheLists expects notes.txt to stay out of the list
		' under the starting pattern; the three pictures differ in size so that a shown image can
		' be recognised, for example b.jpg at 40 x 30.
		IO.File.WriteAllText(IO.Path.Combine(Folder, "notes.txt"), "not a picture")
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		' Dir1 is moved away before the folder is deleted, so the lists stop pointing at it and
		' the next test starts in the current folder, as
		' StartPlacesBothWindowsAndListsTheCurrentFolder expects.
		Main.Dir1.Path = CurDir()
		IO.Directory.Delete(Folder, True)
	End Sub

	Private Sub MakePicture(ByVal name As String, ByVal width As Integer, ByVal height As Integer, ByVal format As Imaging.ImageFormat)
		Using picture As New Bitmap(width, height)
			picture.Save(IO.Path.Combine(Folder, name), format)
		End Using
	End Sub

	Private Function FileNames() As String()
		' The file list holds bare names rather than paths, sorted without regard to case.
		Return Main.File1.Items.Cast(Of String)().ToArray()
	End Function

	' Raises a control's event as the user's click or key would.
	Private Shared Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
		' NonPublic with Instance also finds protected On... methods inherited from ListBox,
		' ComboBox or Control, so the handlers run as if the event had really happened.
		target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, New Object() {e})
	End Sub

	' Runs an action and closes the message box that it shows; tells whether one showed.
	Private Shared Function ClosesAMessage(ByVal action As Action) As Boolean
		Dim shown As Boolean = False
		' This is a Windows Forms timer, so Tick runs on this thread whenever messages are pumped,
		' including inside the modal loop of a message box that the action is blocked in.
		Using closer As New Timer With {.Interval = 100}
			AddHandler closer.Tick, Sub()
				' OpenForms is copied first, because closing a form changes the collection while
				' it is being walked.
				For Each box As Form In Application.OpenForms.Cast(Of Form)().ToArray()
					If Not TypeOf box Is frmMain AndAlso Not TypeOf box Is frmPict Then shown = True : box.Close()
				Next
			End Sub
			closer.Start()
			action()
		End Using
		' Disposing the timer stops it once the action returns; if no box showed, shown stays
		' False.
		Return shown
	End Function

	' Gives the window manager half a second to carry out what the program asked of it.
	Private Shared Sub Settle()
		Dim until As Date = Now.AddSeconds(0.5)
		Do While Now < until
			Application.DoEvents()
			Threading.Thread.Sleep(20)
		Loop
	End Sub

	<Fact> Public Sub StartPlacesBothWindowsAndListsTheCurrentFolder()
		Dim bounds As Rectangle = Screen.PrimaryScreen.Bounds
		Assert.True(Main.Visible)
		' Half the spare width can be a fraction, so the check allows one pixel either way: a
		' 1920-pixel screen and a 641-pixel form give 639.5, and a Left of 639 or 640 passes.
		Assert.InRange(Pict.Left - (bounds.Width - Pict.Width) / 2, -1, 1)
		Assert.InRange(Pict.Top - (bounds.Height - Pict.Height) / 2, -1, 1)
		' Main sits directly to the left of the picture window, touching it.
		Assert.Equal(Pict.Left, Main.Left + Main.Width)
		Assert.InRange(Main.Top - (bounds.Height - Main.Height) / 2, -1, 1)
		Assert.Equal(Pict.ClientSize.Width & " x " & Pict.ClientSize.Height, Main.TextXY.Text)
		Assert.StartsWith(Main.Drive1.Drive, CurDir())
		Assert.Equal(CurDir(), Main.Dir1.Path)
		Assert.Equal(CurDir(), Main.File1.Path)
		Assert.Equal(Main.Combo1.Text, Main.File1.Pattern)
		Assert.Equal(10, Main.Combo1.Items.Count)
	End Sub

	<Fact> Public Sub OpeningAFolderAndPickingADriveMoveTheLists()
		Main.Dir1.Path = Folder
		Assert.Equal(Folder, Main.File1.Path)
		Assert.Equal({"a.bmp", "b.jpg", "c.gif"}, FileNames())
		' Raising the event without changing the selection makes the current drive's root the
		' folder of both lists.
		Raise(Main.Drive1, "OnSelectedIndexChanged", EventArgs.Empty)
		Assert.Equal(Main.Drive1.Drive, Main.Dir1.Path)
		Assert.Equal(Main.Drive1.Drive, Main.File1.Path)
		Dim drive As Object = Main.Drive1.SelectedItem
		Dim gone As String = IO.Directory.CreateDirectory(IO.Path.Combine(Folder, "gone")).FullName
		Main.Dir1.Path = Folder
		IO.Directory.Delete(gone)
		' In Folder the only subfolder is gone, which comes after the ancestors, so the last item
		' is the folder that has just been deleted; opening it makes the stub throw and show a
		' message.
		Main.Dir1.SelectedIndex = Main.Dir1.Items.Count - 1
		Assert.True(ClosesAMessage(Sub() Raise(Main.Dir1, "OnDoubleClick", EventArgs.Empty)))
		' A made-up root that does not exist; choosing it must show a message and leave both lists
		' on Folder.
		Main.Drive1.Items.Add(IO.Path.Combine(Folder, "not ready") & IO.Path.DirectorySeparatorChar)
		Assert.True(ClosesAMessage(Sub() Main.Drive1.SelectedIndex = Main.Drive1.Items.Count - 1))
		Assert.Equal(Folder, Main.Dir1.Path)
		Assert.Equal({"a.bmp", "b.jpg", "c.gif"}, FileNames())
		' The drive is put back before the extra item is removed, so the selection never points
		' past the end of the list.
		Main.Drive1.SelectedItem = drive
		Main.Drive1.Items.RemoveAt(Main.Drive1.Items.Count - 1)
	End Sub

	<Fact> Public Sub PickingOrTypingAPatternFiltersTheFiles()
		Dim before As String = Main.Combo1.Text
		Main.Dir1.Path = Folder
		' Index 1 of Combo1 is expected to be the pattern that lists only bitmaps.
		Main.Combo1.SelectedIndex = 1
		Assert.Equal({"a.bmp"}, FileNames())
		' Typed text refilters as well; the mixed case and the two wildcards check that matching
		' ignores case and that ";" separates patterns.
		Main.Combo1.Text = "*.GIF;*.jpg"
		Assert.Equal({"b.jpg", "c.gif"}, FileNames())
		Main.Combo1.Text = before
	End Sub

	<Fact> Public Sub ChoosingAFileShowsItsPicture()
		Main.Dir1.Path = Folder
		Main.File1.SelectedIndex = 1
		Assert.Equal(IO.Path.Combine(Folder, "b.jpg"), Main.Text1.Text)
		Assert.Equal("b.jpg", Pict.Text)
		Assert.Equal(New Size(40, 30), Pict.ImagePicture.Image.Size)
	End Sub

	<Fact> Public Sub ClickingThePictureShowsTheNextFileAndWraps()
		Main.Dir1.Path = Folder
		Main.File1.SelectedIndex = 1
		' Each click moves to the next name in sorted order, and the last one wraps to index 0.
		Raise(Pict.ImagePicture, "OnClick", EventArgs.Empty)
		Assert.Equal("c.gif", Pict.Text)
		Raise(Pict.ImagePicture, "OnClick", EventArgs.Empty)
		Assert.Equal(0, Main.File1.SelectedIndex)
		Assert.Equal("a.bmp", Pict.Text)
		' In an empty folder a click has nothing to show and leaves no selection, rather than
		' failing.
		Main.Dir1.Path = IO.Directory.CreateDirectory(IO.Path.Combine(Folder, "empty")).FullName
		Raise(Pict.ImagePicture, "OnClick", EventArgs.Empty)
		Assert.Equal(-1, Main.File1.SelectedIndex)
	End Sub

	<Fact> Public Sub ResizingKeepsThePictureFillingTheWindow()
		Dim before As Size = Pict.ClientSize
		Pict.ClientSize = New Size(200, 150)
		Assert.Equal(New Size(200, 150), Pict.ImagePicture.Size)
		Assert.Equal("200 x 150", Main.TextXY.Text)
		Pict.ClientSize = before
	End Sub

	<Fact> Public Sub FullScreenAndBack()
		Main.mnuFull.PerformClick()
		' Border, window state and topmost are applied by the window manager, so the checks wait
		' for them.
		Settle()
		Assert.Equal(FormBorderStyle.None, Pict.FormBorderStyle)
		Assert.Equal(FormWindowState.Maximized, Pict.WindowState)
		Assert.True(Pict.Button1.Visible)
		Assert.True(Pict.TopMost)
		Pict.Button1.PerformClick()
		Settle()
		Assert.Equal(FormBorderStyle.Sizable, Pict.FormBorderStyle)
		Assert.Equal(FormWindowState.Normal, Pict.WindowState)
		Assert.False(Pict.Button1.Visible)
		Assert.False(Pict.TopMost)
	End Sub

	<Fact> Public Sub RefreshReadsTheListsAgain()
		Main.Dir1.Path = Folder
		' The count covers the folders from the root down to Folder plus its subfolders, so a new
		' subfolder adds exactly one.
		Dim folders As Integer = Main.Dir1.Items.Count
		MakePicture("d.bmp", 10, 10, Imaging.ImageFormat.Bmp)
		IO.Directory.CreateDirectory(IO.Path.Combine(Folder, "more"))
		Main.mnuRefresh.PerformClick()
		Assert.Equal({"a.bmp", "b.jpg", "c.gif", "d.bmp"}, FileNames())
		Assert.Equal(folders + 1, Main.Dir1.Items.Count)
	End Sub

	<Fact> Public Sub AboutOpensTheVersionDialog()
		Main.mnuAboutShow.PerformClick()
		Dim ver As frmVer = frmVer.DefInstance
		Assert.True(ver.Visible)
		Assert.Contains(Reflection.Assembly.GetEntryAssembly().GetName().Version.ToString(), ver.Label1.Text)
		ver.cmdOK.PerformClick()
		' Closing a form shown without ShowDialog disposes it, so the next DefInstance call builds
		' a new dialog.
		Assert.True(ver.IsDisposed)
	End Sub

	<Fact> Public Sub InfoBoxesIgnoreTypingAndShowABorderWhileFocused()
		For Each box As TextBox In {Main.Text1, Main.TextXY}
			Dim key As New KeyPressEventArgs("a"c)
			Raise(box, "OnKeyPress", key)
			' Handled set to True means the typed key is thrown away, which keeps both boxes
			' read-only to the keyboard.
			Assert.True(key.Handled)
			box.Focus()
			Assert.Equal(BorderStyle.FixedSingle, box.BorderStyle)
			Main.Combo1.Focus()
			Assert.Equal(BorderStyle.None, box.BorderStyle)
		Next
	End Sub
End Class
