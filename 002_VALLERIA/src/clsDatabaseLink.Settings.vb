''' <summary>
''' The names clsDatabaseLink and the classes built on it use for the database file, the
''' connection settings, the field lists and the objects around the link.
''' </summary>
Partial Public Class clsDatabaseLink

    ''' <summary>
    ''' The program's database file: AppPath &amp; DbFolder &amp; DbName &amp; DbExtension, that is
    ''' &lt;program folder&gt;\DB\HKSDB.jaltazo.
    ''' </summary>
    Public Shared MainDbPath As String = SharedState.GlobalDefinitions.AppPath & SharedState.GlobalDefinitions.DbFolder & SharedState.GlobalDefinitions.DbName & SharedState.GlobalDefinitions.DbExtension
    ''' <summary>
    ''' The file the next connection opens. It is the main database unless a caller switches it.
    ''' </summary>
    Public Shared LuJingText As String = MainDbPath
    ''' <summary>
    ''' A second file opened through CookApiConnection; none is set, so every file goes through
    ''' CookConnection.
    ''' </summary>
    Public Shared BackPath As String = ""
    ''' <summary>
    ''' Jet system database part of the connection string; the database has none.
    ''' </summary>
    Protected Const DbSystemPath As String = ""
    ''' <summary>
    ''' Prefix of the backup copies DB_Compact writes as db&lt;prefix&gt;&lt;time&gt;.mdb.
    ''' </summary>
    Protected Const MDBFileNamePreFix As String = ""
    ''' <summary>
    ''' Title of the link's error messages.
    ''' </summary>
    Protected Const ERRRR As String = "错误"

    ''' <summary>
    ''' Separator of the field names in the lists GetInfo, Insert and Update take ("A|B|C").
    ''' </summary>
    Protected Tmp_FieldD_mark As String = "|"
    ''' <summary>
    ''' Separator of the values Insert and Update take, in the order of the field names: "|" when it
    ''' gives a value for every field ("Play_BS_Startup|True||"), otherwise "," (the value lists the
    ''' payout, income and settings code joins with commas).
    ''' </summary>
    Protected Function Tmp_FieldV_mark(ByVal Tmp_Field_Value As String, ByVal Field_Count As Integer) As String
        If Split(Tmp_Field_Value, "|").Length >= Field_Count Then Return "|"
        Return ","
    End Function

    ''' <summary>
    ''' Set while Add_Column_In_Table_* alter tables; the connection then opens through DbConnect.
    ''' </summary>
    Dim Is_Alter_Table As Boolean
    Dim Add_Column_In_Table_Other As Boolean

    ''' <summary>
    ''' The database password. The SQLite database that the build makes from DB\HKSDB.sql has none, so
    ''' none is stored; the Jet password (EncodedText) is not used here.
    ''' </summary>
    Private ReadOnly Property My_DatabasePwd As String
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' The program's coder, clsEncryptCodeFunc.
    ''' </summary>
    Private ReadOnly Property RegCoder As clsEncryptCodeFunc
        Get
            Return SharedState.GlobalDefinitions.EncryptCodeFunc
        End Get
    End Property

    ''' <summary>
    ''' The operation log.
    ''' </summary>
    Protected ReadOnly Property OpRecord As clsSystemLogRecord
        Get
            Return SharedState.GlobalDefinitions.SystemLogRecord
        End Get
    End Property

    ''' <summary>
    ''' This link itself, under the names the pieces of the data classes call it by.
    ''' </summary>
    Protected ReadOnly Property DBC As clsDatabaseLink
        Get
            Return Me
        End Get
    End Property

    Protected ReadOnly Property DbLink As clsDatabaseLink
        Get
            Return Me
        End Get
    End Property

    ''' <summary>
    ''' The name the operation log shows for a table: the table's own name.
    ''' </summary>
    Protected Function Get_Table_Desc(ByVal Tmp_Table_Name As String) As String
        Return Tmp_Table_Name
    End Function

    ''' <summary>
    ''' True when the row of Tmp_Table_Name whose Tmp_FieldId_Name is Tmp_Id has Tmp_Field_Name
    ''' set to True; an empty id or no such row counts as True.
    ''' </summary>
    Public Function GetFieldBoolean(ByVal Tmp_Table_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Id As Object) As Boolean
        Dim TmpValue As String

        GetFieldBoolean = True
        If Tmp_Table_Name = "" Or Tmp_Field_Name = "" Or Tmp_FieldId_Name = "" Or Tmp_Id Is Nothing Then
            Exit Function
        End If
        TmpValue = Split(GetInfo(Tmp_Table_Name, Tmp_FieldId_Name, Tmp_Field_Name, CStr(Tmp_Id)), Tmp_FieldD_mark)(0)
        If TmpValue <> "" Then
            GetFieldBoolean = CBool(TmpValue)
        End If
    End Function

End Class
