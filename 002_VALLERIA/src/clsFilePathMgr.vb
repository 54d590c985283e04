' Creates the FilePathMgr table in the Access database when it is missing, and walks a directory
' tree into a jagged array of per-file records. getStrFileList resets the two shared fields and
' writes a blank header record. The recursive getSubDirectoryFileList then appends every file
' below the start folder, and the start folder's own files come last. Records are joined with "*"
' and fields with "|" in one string, then split back apart. FormatFileSize scales byte counts for
' the size field, and the main form's progress bar is stepped and hidden around the scan.
Option Strict Off
Option Explicit On
Imports ADODB

Public Class clsFilePathMgr
	Inherits clsDatabaseLink
	
	Private Recordsets As Integer
	''' <summary>
	''' Accumulates every record of one scan. Both getStrFileList and its recursive helper append to
	''' it, so it only holds a whole tree after getStrFileList has reset it and finished.
	''' </summary>
	Private rstrFilesList As String
	''' <summary>
	''' Next record number to hand out. It starts at 1, so the first real file is numbered 1 while
	''' the header record sits at index 0.
	''' </summary>
	Private rintTotalFiles As Integer
	
	
	Public Sub BuiltFilePathMgrTable()
		Dim strSQL As Object
		Dim strQuery As Object
		Dim varCount As Object
		
		modDataBase.gobjDBLink.objDbApi.DbApiDisconnect()
		
		' MSysObjects is the Access system catalogue. A count above zero means FilePathMgr already
		' exists, so repeated calls create the table at most once.
		strQuery = "select count(*) as TableCount from MSysObjects where Name='FilePathMgr'"
		modDataBase.gobjDBLink.objRecordset = QueryExt(strQuery)
		
		varCount = CType(modDataBase.gobjDBLink.objRecordset, Recordset).Fields("TableCount").Value
		
		' Multiplying by 1 forces a numeric comparison on the late-bound field value.
		If varCount * 1 > 0 Then
			Exit Sub
		End If
		
		' The table has eleven columns. The records built by getStrFileList carry thirteen fields,
		' the last two repeating the directory and file names.
		strSQL = "create table FilePathMgr (File_No INTEGER, Dir_Name TEXT(255), File_Name TEXT(255), File_Size TEXT(50), Create_Time DATETIME, Modify_Time DATETIME, Access_Time DATETIME, Dir_Path TEXT(255), File_Path TEXT(255), File_Ext TEXT(50), Drive_Name TEXT(10))"
		SqlExt(strSQL)
		
	End Sub
	
	'*************************************************************************
	'**    函数名:getFileFolderName()
	'**
	'**    用   途:根据传入的文件或文件夹的具体路径，返回该文件或文件夹的名称
	'**
	'**    参   数:
	'**
	'**    返 回 值:返回文件或文件夹的名称
	'*************************************************************************
	Private Function getFileFolderName(ByVal vFilePathName As String) As String
		Dim strFilefolderName As String
		
		strFilefolderName = ""
		
		' Returns everything after the last backslash, e.g. "C:\Data\a.txt" gives "a.txt". A path
		' ending in a backslash yields nothing, as does input without any backslash.
		If InStr(vFilePathName, "\") > 0 Then
			strFilefolderName = vFilePathName.Substring(vFilePathName.LastIndexOf("\") + 1)
		End If
		
		getFileFolderName = strFilefolderName
	End Function
	
	
	Public Function getStrFileList(ByVal strDirectory As String) As Object
		Dim DirInfo As System.IO.DirectoryInfo
		Dim aryPer() As String
		Dim sptFileName() As Object
		Dim ModifiedDate As DateTime
		Dim intHowManyPer As Integer
		Dim NewFile As IO.FileInfo
		Dim NewEx As String
		Dim i As Integer
		Dim DirFilesArray() As IO.FileInfo
		
		DirInfo = New System.IO.DirectoryInfo(strDirectory)
		
		rintTotalFiles = 1
		
		rstrFilesList = ""
		
		' Progress is staged rather than proportional: 40 before the scan, 80 after splitting into
		' records, and 100 at the end.
		frm_Main.P_Bar.Minimum = 1
		frm_Main.P_Bar.Maximum = 100
		frm_Main.P_Bar.Visible = True
		frm_Main.P_Bar.Value = 1
		
		' Twelve separators and a terminator form a header record of thirteen blank fields, so
		' element 0 of the result is blank and real files start at index 1.
		rstrFilesList = rstrFilesList & "|"
		rstrFilesList = rstrFilesList & "|"
		rstrFilesList = rstrFilesList & "|"
		rstrFilesList = rstrFilesList & "|"
		rstrFilesList = rstrFilesList & "|"
		rstrFilesList = rstrFilesList & "|"
		rstrFilesList = rstrFilesList & "|"
		rstrFilesList = rstrFilesList & "|"
		rstrFilesList = rstrFilesList & "|"
		rstrFilesList = rstrFilesList & "|"
		rstrFilesList = rstrFilesList & "|"
		rstrFilesList = rstrFilesList & "|"
		rstrFilesList = rstrFilesList & "*"
		
		frm_Main.P_Bar.Value = 40
		
		' Subdirectories are walked before the start folder's own files are listed, so those files
		' receive the highest numbers.
		getSubDirectoryFileList(DirInfo)
		
		'1、查找当前目录下所有的文件目录
		DirFilesArray = DirInfo.GetFiles()
		
		For Each NewFile In DirFilesArray
			rstrFilesList = rstrFilesList & rintTotalFiles & "|"
			rstrFilesList = rstrFilesList & DirInfo.Name & "|"
			rstrFilesList = rstrFilesList & NewFile.Name & "|"
			rstrFilesList = rstrFilesList & FormatFileSize(NewFile.Length, "") & "|"
			
			ModifiedDate = NewFile.CreationTime
			rstrFilesList = rstrFilesList & CStr(ModifiedDate) & "|"
			
			ModifiedDate = NewFile.LastWriteTime
			rstrFilesList = rstrFilesList & CStr(ModifiedDate) & "|"
			
			ModifiedDate = NewFile.LastAccessTime
			rstrFilesList = rstrFilesList & CStr(ModifiedDate) & "|"
			
			rstrFilesList = rstrFilesList & DirInfo.FullName & "|"
			rstrFilesList = rstrFilesList & NewFile.FullName & "|"
			
			NewEx = NewFile.Extension
			' Mid from position 2 drops the leading dot, so ".txt" becomes "txt".
			NewEx = Mid(NewEx, 2) & ""
			rstrFilesList = rstrFilesList & NewEx & "|"
			
			NewEx = NewFile.FullName
			' Takes the first character of the full path, which is the drive letter for a path
			' such as "C:\a.txt".
			NewEx = Mid(NewEx, 1, 1) & ""
			rstrFilesList = rstrFilesList & NewEx & "|"
			
			rstrFilesList = rstrFilesList & DirInfo.Name & "|"
			rstrFilesList = rstrFilesList & NewFile.Name & "*"
			
			rintTotalFiles = rintTotalFiles + 1
		Next
		
		If Not modFunction.gobjFunction.IsEmptyString(rstrFilesList) Then
			' Removes the trailing "*" so Split does not produce an empty final record.
			rstrFilesList = Mid(rstrFilesList, 1, Len(rstrFilesList) - 1)
		End If
		
		aryPer = Split(rstrFilesList, "*")
		
		' UBound is one less than the record count, and ReDim with that bound gives exactly one
		' slot per record.
		intHowManyPer = UBound(aryPer)
		
		ReDim sptFileName(intHowManyPer)
		
		frm_Main.P_Bar.Value = 80
		
		For i = 0 To UBound(aryPer)
			' Each element becomes a thirteen-field string array, and the whole jagged array is
			' returned as Object.
			sptFileName(i) = Split(aryPer(i), "|")
		Next
		
		frm_Main.P_Bar.Value = 100
		frm_Main.P_Bar.Visible = False
		' The value is reset to 1 after hiding the bar so the next scan starts from the minimum.
		frm_Main.P_Bar.Value = 1
		
		getStrFileList = sptFileName
	End Function
	
	''' <summary>
	''' Pre-order walk that shares rstrFilesList and rintTotalFiles with the caller. For each child
	''' folder, its files are appended in the same thirteen-field layout, and then its own children
	''' are visited.
	''' </summary>
	Private Sub getSubDirectoryFileList(ByVal objDirectory As System.IO.DirectoryInfo)
		
		Dim ModifiedDate As DateTime
		Dim ObjSubDirectoryInfo As System.IO.DirectoryInfo
		Dim objFile As System.IO.FileInfo
		Dim varFileName As String
		Dim ListDirectory() As System.IO.DirectoryInfo
		Dim ListFiles() As System.IO.FileInfo
		
		ListDirectory = objDirectory.GetDirectories()
		
		For Each ObjSubDirectoryInfo In ListDirectory
			
			ListFiles = ObjSubDirectoryInfo.GetFiles()
			'查找某一子目录下所有的文件
			For Each objFile In ListFiles
				rstrFilesList = rstrFilesList & rintTotalFiles & "|"
				rstrFilesList = rstrFilesList & ObjSubDirectoryInfo.Name & "|"
				rstrFilesList = rstrFilesList & objFile.Name & "|"
				rstrFilesList = rstrFilesList & FormatFileSize(objFile.Length, "") & "|"
				
				ModifiedDate = objFile.CreationTime
				rstrFilesList = rstrFilesList & CStr(ModifiedDate) & "|"
				
				ModifiedDate = objFile.LastWriteTime
				rstrFilesList = rstrFilesList & CStr(ModifiedDate) & "|"
				
				ModifiedDate = objFile.LastAccessTime
				rstrFilesList = rstrFilesList & CStr(ModifiedDate) & "|"
				
				rstrFilesList = rstrFilesList & ObjSubDirectoryInfo.FullName & "|"
				rstrFilesList = rstrFilesList & objFile.FullName & "|"
				
				varFileName = objFile.Extension
				varFileName = Mid(varFileName, 2) & ""
				rstrFilesList = rstrFilesList & varFileName & "|"
				
				varFileName = objFile.FullName
				varFileName = Mid(varFileName, 1, 1) & ""
				rstrFilesList = rstrFilesList & varFileName & "|"
				
				rstrFilesList = rstrFilesList & ObjSubDirectoryInfo.Name & "|"
				rstrFilesList = rstrFilesList & objFile.Name & "*"
				
				rintTotalFiles = rintTotalFiles + 1
			Next
			
			' Recursing after the files keeps each folder's files ahead of everything nested
			' beneath it.
			getSubDirectoryFileList(ObjSubDirectoryInfo)
		Next
		
	End Sub
	
	''' <summary>
	''' Picks the largest power of 1024 not above the size and divides by it. For example, 1536
	''' bytes falls in the &lt; 1048576 case and gives 1.5, while 5,242,880 falls in the &lt;
	''' 1073741824 case and gives 5.
	''' </summary>
	Private Function FormatFileSize(ByVal lngSize As Long, ByVal strFormat As String) As String
		Dim dblSize As Double
		Dim dblValue As Double
		Dim strResult As String
		Dim strUnit As String
		
		dblSize = lngSize
		
		Select Case dblSize
			Case Is < 1024
				dblValue = dblSize
				strUnit = ""
			Case Is < 1048576
				dblValue = dblSize / 1024
				strUnit = ""
			Case Is < 1073741824
				dblValue = dblSize / 1048576
				strUnit = ""
			Case Is < 1099511627776.0
				dblValue = dblSize / 1073741824
				strUnit = ""
			Case Is < 1125899906842624.0
				dblValue = dblSize / 1099511627776.0
				strUnit = ""
			Case Is < 1.152921504606847E+18
				dblValue = dblSize / 1125899906842624.0
				strUnit = ""
			Case Is < 1.1805916207174113E+21
				dblValue = dblSize / 1.152921504606847E+18
				strUnit = ""
			Case Is < 1.2089258196146292E+24
				dblValue = dblSize / 1.1805916207174113E+21
				strUnit = ""
			Case Is < 1.2379400392853803E+27
				dblValue = dblSize / 1.2089258196146292E+24
				strUnit = ""
			Case Is < 1.2676506002282294E+30
				dblValue = dblSize / 1.2379400392853803E+27
				strUnit = ""
			Case Is < 1.298074214633707E+33
				dblValue = dblSize / 1.2676506002282294E+30
				strUnit = ""
			Case Is < 1.329227995784916E+36
				dblValue = dblSize / 1.298074214633707E+33
				strUnit = ""
			Case Else
				dblValue = CDbl("")
				strUnit = ""
		End Select
		
		' The scaled value is formatted with the caller's strFormat unchanged.
		strResult = Format(dblValue, strFormat) & strUnit
		Return strResult
	End Function
End Class
