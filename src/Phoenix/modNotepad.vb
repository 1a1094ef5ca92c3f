''' <summary>
''' Holds program-wide public variables (report names, data files, search state, application path)
''' and two helpers: one sends a single vertical-scroll message that moves a window's view to its
''' end, the other makes a path end with a backslash.
''' </summary>
Module modNotepad

   Public gloReportName As String
   Public gloRptDataFile As String
   Public gloRptDataFile2 As String
   Public gloReportType As String
   Public strFileToOpen As String
   Public gloElement As String
   Public gloSubElement As String
   Public gloSegment As String

   Public strFindValue As String
   Public astrSearchArray() As String
   Public i As Short

   Public strERAAction As String


   Public gloAppPath As String

   Private Const SB_BOTTOM As Integer = 7
   Private Const WM_VSCROLL As Integer = &H115

   Private Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer

   Public Sub ScrollToBottom(ByVal hWnd As Integer)
      SendMessage(hWnd, WM_VSCROLL, SB_BOTTOM, 0)
   End Sub

   Public Function EndingSlash(ByRef inputPath As String) As String
      ' For example, "C:\Data" becomes "C:\Data\" and "C:\Data\" comes back unchanged; an empty
      ' string becomes "\".
      Return CStr(IIf(inputPath.EndsWith("\"), inputPath, inputPath + "\"))
   End Function


End Module
