Imports System.IO
Imports System.Data.OleDb
Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.ComponentModel
Imports System.Windows.Forms
Imports WPDynamic
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Text.RegularExpressions
''' <summary>
''' Starts the application and holds its shared state. main finds the install folder, reads the data
''' folder from the per-user registry options, builds the Jet data source, loads the insertion-field
''' list, opens the shared connection CN and then runs updateDB. The order matters: setInsertFields
''' and openDB both build their paths from datPath, so it must be set first, and CN must be open
''' before updateDB sends commands on it. Page and printer settings for each document are stored as
''' binary-serialized files in the data folder. Window bounds for each form are kept in the
''' registry, and getFonts reads font names from a RichTextBox's RTF font table.
''' </summary>
Module Main
  Public Version As String = My.Application.Info.Version.ToString
  Public appath, helpUrl As String
  ''' <summary>
  ''' getFonts fills only name; fontObj is left unset there.
  ''' </summary>
  Public Structure fontsUsed
    Dim name As String
    Dim fontObj As Font
  End Structure
  ''' <summary>
  ''' Serializable so getPageSettings and putPageSettings can round-trip it with BinaryFormatter;
  ''' the surrogate selector they set handles the printer and page settings members.
  ''' </summary>
  <Serializable()> _
  Public Structure strPageSetup
    Dim prt As PrinterSettings
    Dim pag As PageSettings
  End Structure
  ''' <summary>
  ''' Parallel to docNames by index, so "T" pairs with "Template (Leases)", "C" with "Clause" and
  ''' "R" with "Rider".
  ''' </summary>
  Public docTypes() As String = {"T", "C", "R"}
  Public docNames() As String = {"Template (Leases)", "Clause", "Rider"}
  Public datPath, htmPath As String
  Public CN As OleDbConnection
  Public dbSource As String
  Dim regKey As RegistryKey
  Public ProgramHelp As New HelpProvider
  Public formWidth As Single = 8.5
  Public formHeight As Single = 11


  ' Dynamic Insert Fields
  Public Const LICENSE_NAME As String = "Jane Doe"
  Public Const LICENSE_KEY As String = "YOUR-LICENSE-KEY"
  Public insertionFields As New ArrayList
  Public Const insertFile As String = "InsertFields.dat"
  Public Const startDelim As String = "^"
  Public Const endDelim As String = ">"
  Public Const PRINT_FIELD_PAGE_NUMBER As String = "pageNumber"
  Public Const PRINT_FIELD_DATE_SHORT As String = "dateShort"
  Public Const PRINT_FIELD_DATE_LONG As String = "dateLong"
  Public Const PRINT_FIELD_PAGE_BREAK As String = "pageBreak"
  Public Const PAGE_SIZE_LENGTH As Single = 11.0F
  ''' <summary>
  ''' Equals 1/72 to eight places, so multiplying a size in points by it gives inches: 72 points
  ''' times this is about 1.0.
  ''' </summary>
  Public Const POINT_CONVERSION As Single = 0.01388888

  Public Sub main()
    appath = Application.StartupPath
    WPDynamic.WPDLLInt.SetDLLName(appath & "\WPTextDLL01.DLL")
    Try
      ' A startup path containing "workfiles" in any letter case pins appath to a fixed install
      ' folder; otherwise the startup path is used. The trailing backslash is added so that later
      ' concatenations such as appath & "Documents" form valid paths.
      appath = IIf(InStr(LCase(Application.StartupPath), "workfiles") <> 0, "c:\program files\dorlelia\leasemaker\", Application.StartupPath)
      If Not appath.EndsWith("\") Then
        appath &= "\"
      End If
      Try
        ' A data location set from the menu (frmMain) is kept in the registry.
        regKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\DORLELIA\LeaseMaker\Options")
        ' Only a non-empty DataLocation is used. A missing key or an empty value falls back to the
        ' Documents folder under appath, so appath "C:\App\" gives "C:\App\Documents".
        If Not IsNothing(regKey) AndAlso CStr(regKey.GetValue("DataLocation", "")) <> "" Then
          datPath = regKey.GetValue("DataLocation")
        Else
          datPath = appath & "Documents"
        End If

      Catch ex As Exception
        MsgBox(ex.Message)
      End Try
      ' The path is wrapped in quotes so that folders with spaces stay intact in the connection
      ' string.
      dbSource = "Data Source=""" & datPath & "\LeaseLetters.mdb"""
      helpUrl = appath & "Help\Default.htm"
      Dim ver As String
      Dim assem As Assembly
      Dim assemName As AssemblyName

      ' The DLL name is set again here because appath may now differ from the startup path and
      ' always ends in a backslash.
      WPDLLInt.SetDLLName(appath & "WPTextDLL01.DLL")

      ' Read Insertion Fields File into Array List
      Try
        ' The version of LeaseMaker.exe in appath is passed on to updateDB. A failure here or in
        ' openDB shows the message and ends the program.
        assem = Assembly.LoadFrom(appath & "LeaseMaker.exe")
        assemName = assem.GetName()
        ver = assemName.Version.ToString()
        Call setInsertFields()
      Catch ex As Exception
        MsgBox(ex.Message)
        End
      End Try
      Try
        'sets global database connection variable "CN"
        Call openDB()
      Catch ex As Exception
        MsgBox(ex.Message)
        End
      End Try

      Call updateDB(ver)
    Catch ex As TypeInitializationException
      MsgBox(ex.Message)
    End Try
  End Sub
  ''' <summary>
  ''' Each schema change runs in its own Try with an empty Catch. If a column already exists, the
  ''' error is swallowed and the next change still runs, so this can run on every startup.
  ''' </summary>
  Public Sub updateDB(ByVal version As String)
    If version >= "1.0.1.0" Then
      Try
        Dim CMD As New OleDbCommand
        CMD.Connection = CN
        CMD.CommandType = CommandType.Text
        CMD.CommandText = "ALTER TABLE tblDocuments ADD COLUMN extension varchar(4) NOT NULL;"
        CMD.ExecuteNonQuery()
        ' Fills existing rows with four spaces, matching the width of the new column.
        CMD.CommandText = "UPDATE tblDocuments SET extension = '    ' WHERE ID >= 0;"
        CMD.ExecuteNonQuery()
      Catch ex As Exception

      End Try

      ' Add Number of Copies
      Try
        Dim CMD As New OleDbCommand
        CMD.Connection = CN
        CMD.CommandType = CommandType.Text
        CMD.CommandText = "ALTER TABLE tblLeases ADD COLUMN copies int;"
        CMD.ExecuteNonQuery()
        CMD.CommandText = "UPDATE tblLeases SET copies = 1;"
        CMD.ExecuteNonQuery()
      Catch ex As Exception

      End Try
      Try
        Dim CMD As New OleDbCommand
        CMD.Connection = CN
        CMD.CommandType = CommandType.Text
        CMD.CommandText = "ALTER TABLE tblLeaseMaster ADD COLUMN copies int;"
        CMD.ExecuteNonQuery()
        CMD.CommandText = "UPDATE tblLeaseMaster SET copies = 1;"
        CMD.ExecuteNonQuery()
      Catch ex As Exception

      End Try
    End If

  End Sub
  ''' <summary>
  ''' Share Deny None lets other connections and processes open the same database file at the same
  ''' time.
  ''' </summary>
  Public Sub openDB()
    CN = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Password=""""" & _
                             ";User ID=Admin;" & dbSource & ";Mode=Share Deny None")
    CN.Open()
  End Sub
  ''' <summary>
  ''' Reads InsertFields.dat from datPath as comma-separated lines and builds one InsertFields from
  ''' the first two fields of each line. The list is cleared first so that reloading does not
  ''' duplicate entries. A line with fewer than two fields throws into the Catch, which keeps the
  ''' entries already read.
  ''' </summary>
  Public Sub setInsertFields()
    Dim delim() As String = {","}
    Dim parser As Microsoft.VisualBasic.FileIO.TextFieldParser
    Try
      parser = My.Computer.FileSystem.OpenTextFieldParser(datPath & "\" & insertFile, delim)
      Dim fields() As String
      insertionFields.Clear()

      Do While parser.EndOfData = False
        fields = parser.ReadFields()
        Dim fldItems As New InsertFields(fields(0), fields(1))
        insertionFields.Add(fldItems)
      Loop
      parser.Close()
    Catch ex As Exception
      If Not IsNothing(parser) Then parser.Close()
      MsgBox(ex.Message & " : " & appath & "\" & insertFile)
    End Try
  End Sub
  Public printBuildingId As Integer
  Public printBuilding As Buildings
  Public printLeaseId, copies() As Integer
  Public printDuplex As Integer
  Public printDocument As Documents
  Public printRiders() As Documents
  Public printClass As clsTenant
  Public printDocId As Integer
  Public riders() As Integer
  Public numOfRenter As Integer
  Public fonts() As fontsUsed

  Private Const LICENSE_PARAMETERS As String = "<LicenseParameters><RSAKeyValue><Modulus>YOUR_MODULUS</Modulus><Exponent>YOUR_EXPONENT</Exponent></RSAKeyValue><DesignSignature>YOUR_DESIGN_SIGNATURE</DesignSignature><RuntimeSignature>YOUR_RUNTIME_SIGNATURE</RuntimeSignature><KeyStrength>7</KeyStrength><ChecksumProductInfo>True</ChecksumProductInfo></LicenseParameters>"
  Public _licenseFile As String
  Private Const LICENSE_PERIOD As Int16 = 30

  ''' <summary>
  ''' Cuts the name at its first dot and appends DOCUMENT_FORMAT_EXTENSION, so "Lease.rtf" maps to
  ''' "Lease" plus that extension in datPath. Any failure, such as a missing file or unreadable
  ''' data, returns a new strPageSetup whose members are Nothing.
  ''' </summary>
  Public Function getPageSettings(ByVal curfilename As String) As strPageSetup
    Dim s As FileStream = Nothing
    Dim l As Short
    Dim st As strPageSetup
    Dim filename As String = curfilename
    l = InStr(filename, ".")
    If l > 0 Then
      filename = Mid(filename, 1, l - 1)
    End If

    Try
      s = New FileStream(datPath & "\" & filename & Documents.DOCUMENT_FORMAT_EXTENSION, FileMode.Open)
      Dim formatter As New BinaryFormatter()
      formatter.SurrogateSelector = PrinterSettingsSurrogate.Selector
      st = formatter.Deserialize(s)
    Catch ex As Exception
      st = New strPageSetup
    Finally
      ' The inner Try absorbs the error from closing s when the open failed and s is still
      ' Nothing.
      Try
        s.Close()
      Catch
      End Try
    End Try
    Return st
  End Function
  ''' <summary>
  ''' Exceptions from either assignment are swallowed. If the second one fails, prdoc keeps the new
  ''' printer settings and its old page settings.
  ''' </summary>
  Public Sub setPageSettings(ByVal s As strPageSetup, ByRef prdoc As PrintDocument)
    Try
      prdoc.PrinterSettings = s.prt
      prdoc.DefaultPageSettings = s.pag
    Catch ex As Exception
    End Try
  End Sub
  ''' <summary>
  ''' Derives the file name the same way as getPageSettings, so the two read and write the same
  ''' file. Errors are not caught here and reach the caller.
  ''' </summary>
  Public Sub putPageSettings(ByVal curfilename As String, ByVal s As strPageSetup)
    Dim filename As String = curfilename
    Dim l As Short
    l = InStr(filename, ".")
    If l > 0 Then
      filename = Mid(filename, 1, l - 1)
    End If
    Dim s2 As FileStream = Nothing
    s2 = File.OpenWrite(datPath & "\" & filename & Documents.DOCUMENT_FORMAT_EXTENSION)
    Dim formatter2 As New BinaryFormatter()
    formatter2.SurrogateSelector = PrinterSettingsSurrogate.Selector
    formatter2.Serialize(s2, s)
    s2.Close()
  End Sub
  Public Sub saveForm(ByVal frm As Form)
    Dim regKey As RegistryKey
    ' Each form gets its own subkey named after frm.Name, with its bounds stored as DWORD values
    ' for getForm to read back.
    regKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\DORLELIA\LeaseMaker\Forms\" & frm.Name, RegistryKeyPermissionCheck.ReadWriteSubTree)
    regKey.SetValue("Top", frm.Top, RegistryValueKind.DWord)
    regKey.SetValue("Left", frm.Left, RegistryValueKind.DWord)
    regKey.SetValue("Width", frm.Width, RegistryValueKind.DWord)
    regKey.SetValue("Height", frm.Height, RegistryValueKind.DWord)
    regKey.Close()
  End Sub

  Public Function getForm(ByVal frm As Form) As Rectangle
    Dim regKey As RegistryKey

    regKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\DORLELIA\LeaseMaker\Forms\" & frm.Name)
    If Not IsNothing(regKey) Then
      ' Any missing value falls back to the form's current bound. Val then CInt convert each
      ' stored value, and the values are passed in Rectangle's order: Left, Top, Width, Height.
      getForm = New Rectangle(CInt(Val(regKey.GetValue("Left", frm.Left))), CInt(Val(regKey.GetValue("Top", frm.Top))), CInt(Val(regKey.GetValue("Width", frm.Width))), CInt(Val(regKey.GetValue("Height", frm.Height))))
      regKey.Close()
    Else
      getForm = New Rectangle(frm.Left, frm.Top, frm.Width, frm.Height)
    End If
  End Function
  ''' <summary>
  ''' Takes the text between "\fonttbl" and "\viewkind", skipping the eight characters of "\fonttbl"
  ''' itself. It returns Nothing if either marker is missing or the table is blank.
  ''' </summary>
  Public Function getFonts(ByVal rtf As System.Windows.Forms.RichTextBox) As fontsUsed()
    Dim j As Integer
    Dim start As Long
    Dim finish As Long
    Dim fonts() As fontsUsed = Nothing
    Dim fontTable As String = Nothing
    start = InStr(rtf.Rtf, "\fonttbl")
    If start = 0 Then
      getFonts = Nothing
      Exit Function
    End If
    finish = InStr(rtf.Rtf, "\viewkind")
    If finish = 0 Then
      getFonts = Nothing
      Exit Function
    End If
    fontTable = Mid(rtf.Rtf, start + 8, finish - start - 8)
    If IsNothing(fontTable) Or fontTable.Trim = "" Then
      getFonts = Nothing
      Exit Function
    End If
    Dim fontTableArray() As String
    Dim re As New Regex("\\f[0-9]")
    ' Splits on "\f" followed by one digit, so piece 0 is the text before the first entry and is
    ' skipped. For "\f0\fnil\fcharset0 Arial;}", the piece "\fnil\fcharset0 Arial;}" yields
    ' "Arial": the text after its first space, up to its first semicolon.
    fontTableArray = re.Split(fontTable)
    If fontTableArray.Length = 0 Then
      getFonts = Nothing
      Exit Function
    End If
    For j = 1 To fontTableArray.Length - 1

      start = InStr(fontTableArray(j), " ")
      If start > 0 Then
        finish = InStr(fontTableArray(j), ";")
        If finish > 0 Then
          ' The font from piece j is stored at index j - 1.
          ReDim Preserve fonts(j - 1)
          fonts(j - 1).name = Mid(fontTableArray(j), start + 1, finish - start - 1)
        End If
      End If
    Next
    Return fonts
  End Function
End Module
