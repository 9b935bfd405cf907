' Stores, loads and prints rows of the documents table, where each row describes a template,
' clause or rider whose content is a file under datPath. The shared loaders query through the base
' class, turn each row into an object with fill, and return a typed array, while save chooses
' update or insert by ID. printDoc prints in one of two ways: a rich-text file is loaded into the
' WPDynamic editor, whose field callback processField supplies merge text, or a document with an
' extension is drawn as an image with text placed from a matching .fld file by printDoc_Image and
' processImageField. The ol and pn fields are reset by printDoc and advanced by processField,
' while the image path keeps its own local counters for each page.
Imports System.Drawing.Printing
Imports WPDynamic

''' <summary>
''' Table name, key column and the four base SQL strings are handed to the base class in every
''' constructor, so loading and saving go through clsDB.
''' </summary>
Public Class Documents
    Inherits clsDB

    ' Document extension
    Public Const DOCUMENT_FORMAT_EXTENSION = ".fmt"

    ' Documents table schema
    Protected Const SQL_COL_ID = "ID"
    Protected Const SQL_COL_TYPE = "Type"
    Protected Const SQL_COL_NAME = "Name"
    Protected Const SQL_COL_DESCRIPTION = "Description"
    Protected Const SQL_COL_PAGE_LENGTH = "length"
    Protected Const SQL_COL_EXTENSION = "extension"

    ''' <summary>
    ''' When True, printDoc_Image draws each .fld entry as written instead of resolving it to data.
    ''' </summary>
    Protected printRaw As Boolean
    Protected tr As IO.StreamReader
    Protected myRichTextBoxEx As RichTextBoxEx
    ''' <summary>
    ''' Index of the first character of the next page in the rich-text preview; advanced by
    ''' printDoc_PrintPage.
    ''' </summary>
    Protected m_nFirstCharOnPage As Integer
    ''' <summary>
    ''' Set from name by printDoc and setUpPage; setUpPage adds ".rtf" when it has no dot.
    ''' </summary>
    Protected fileName As String
    ' Members of the Documents table
    Protected ID As Integer
    Protected type As String
    ''' <summary>
    ''' These letters match the literals in the type-filtered queries, so a new type needs both a
    ''' constant and a query.
    ''' </summary>
    Public Const DOCUMENT_TYPE_TEMPLATE = "t"
    Public Const DOCUMENT_TYPE_CLAUSE = "c"
    Public Const DOCUMENT_TYPE_RIDER = "r"
    Protected name As String
    Protected description As String
    Protected length As Single
    ''' <summary>
    ''' Empty means the content is datPath\name.rtf; otherwise the content is the image
    ''' datPath\name.extension with field positions in datPath\name.fld.
    ''' </summary>
    Protected extension As String
    ''' <summary>
    ''' Created anew on each printDoc call and disposed at its end; setUpPage and the print path
    ''' rely on it being set first.
    ''' </summary>
    Protected editor As WPDLLInt
    ''' <summary>
    ''' Counters for command fields (ol) and page-number fields (pn) during one printDoc run.
    ''' </summary>
    Private ol As Integer = 0
    Private pn As Integer = 0

    ' Documents Database Table
    Private Shared TABLE As String = "tblDocuments"

    ''' <summary>
    ''' All load queries return the same six columns, so fill works on the result of any of them.
    ''' </summary>
    Private Shared SQL_LOAD As String = "SELECT ID, Type, Name, Description, length, extension" & " FROM " & TABLE & " WHERE ID = ?;"
    Private Shared SQL_LOAD_ALL As String = "SELECT ID, Type, Name, Description, length, extension" & " FROM " & TABLE & " WHERE ID >= 0 ORDER BY Name;"
    ''' <summary>
    ''' String values sit inside quotes and the numeric length and ID do not; the args arrays built
    ''' in save follow the order of the ? marks.
    ''' </summary>
    Private Shared SQL_INSERT As String = "INSERT INTO " & TABLE & " (Type, Name, Description, length,extension) " & " VALUES('?', '?', '?', ?, '?');"
    Private Shared SQL_UPDATE As String = "UPDATE " & TABLE & " SET Type='?', Name='?', Description='?', " & "length=?, extension='?' WHERE ID=?;"
    Private Shared SQL_LOAD_TEMPLATES As String = "SELECT ID, Type, Name, Description, length, extension" & " FROM " & TABLE & " WHERE Type = 't' ORDER BY Name;"
    Private Shared SQL_LOAD_RIDERS As String = "SELECT ID, Type, Name, Description, length,extension" & " FROM " & TABLE & " WHERE Type = 'r' ORDER BY Name;"
    Private Shared SQL_LOAD_CLAUSES As String = "SELECT ID, Type, Name, Description, length, extension" & " FROM " & TABLE & " WHERE Type = 'c' ORDER BY Name;"
    Private Shared SQL_LOAD_RIDERS_CLAUSES As String = "SELECT ID, Type, Name, Description, length, extension" & " FROM " & TABLE & " WHERE Type = 'c' OR Type = 'r' ORDER BY Name;"

    ''' <summary>
    ''' Gives an empty object with ID 0; the loaders use it both to run queries and as the target of
    ''' fill.
    ''' </summary>
    Public Sub New()
        MyBase.New(TABLE, "ID", SQL_LOAD, SQL_LOAD_ALL, SQL_INSERT, SQL_UPDATE)
    End Sub
    Public Sub New(ByVal Type As String,
                   ByVal name As String,
                   ByVal description As String,
                   ByVal extension As String,
                   Optional ByVal length As Single = PAGE_SIZE_LENGTH)
        ' The type must equal some entry of docTypes, compared case-insensitively, and the name
        ' must not be blank.
        MyBase.New(TABLE, "ID", SQL_LOAD, SQL_LOAD_ALL, SQL_INSERT, SQL_UPDATE)
        Dim i As Short
        Dim validDocType As Boolean = False
        For i = 0 To UBound(docTypes)
            If LCase(Type).Equals(LCase(docTypes(i))) Then
                validDocType = True
                Exit For
            End If
        Next
        ' On a failed check a message is shown and the fields keep their defaults, so ID stays 0
        ' and a later save would insert.
        If Not validDocType Then
            MsgBox("Document type not valid")
            Exit Sub
        End If
        If Trim(name) = "" Then
            MsgBox("Name cannot be empty")
            Exit Sub
        End If

        Me.type = Type
        Me.name = name
        Me.description = description
        Me.length = length
        Me.extension = extension

    End Sub

    ' Fill the fields with data
    Protected Function fill(ByVal dr As DataRow) As Documents
        ' description uses ToString, so a DBNull becomes an empty string, whereas CStr, CInt and
        ' CSng throw on DBNull and land in the Catch.
        Try
            ID = CInt(dr(SQL_COL_ID))
            type = CStr(dr(SQL_COL_TYPE))
            name = CStr(dr(SQL_COL_NAME))
            description = dr(SQL_COL_DESCRIPTION).ToString
            length = CSng(dr(SQL_COL_PAGE_LENGTH))
            extension = CStr(dr(SQL_COL_EXTENSION))
        Catch
            ' A row that cannot be read gives no document.
            Return Nothing
        End Try
        ' Returning Me lets load(key) hand back the same object it filled.
        Return Me
    End Function

    ''' <summary>
    ''' Returns Nothing both when the key matches no row and when the row cannot be read.
    ''' </summary>
    Public Overloads Shared Function load(ByVal key As String) As Documents
        Dim objLoad As New Documents
        Dim ds As DataSet
        Dim row As DataRow

        Try
            ds = objLoad.loadByPrimaryKey(key)
            ' Rows(0) throws when the key matches nothing, which the Catch turns into Nothing.
            row = ds.Tables(0).Rows(0)
            Return objLoad.fill(row)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns every document with ID &gt;= 0, ordered by name, one new object for each row.
    ''' </summary>
    Public Overloads Shared Function load() As Documents()
        Dim objLoad As Documents
        Dim ds As DataSet
        Dim row As DataRow
        Dim alObjects As New ArrayList

        objLoad = New Documents

        ' Load the documents data
        ds = objLoad.loadAll()
        objLoad = Nothing

        ' Put the returned values into the array
        For Each row In ds.Tables(0).Rows
            objLoad = New Documents
            objLoad.fill(row)
            alObjects.Add(objLoad)
            objLoad = Nothing
        Next

        ' Return an array of document objects
        Try
            ' ToArray with the element type gives a real Documents() rather than an Object array,
            ' so the CType succeeds.
            Return CType(alObjects.ToArray(GetType(Documents)), Documents())
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same row-to-array steps as load(), limited to rows of type "t".
    ''' </summary>
    Public Shared Function loadTemplates() As Documents()
        Dim objLoad As Documents
        Dim ds As DataSet
        Dim row As DataRow
        Dim alObjects As New ArrayList
        Dim args As String() = Nothing
        objLoad = New Documents

        ' Load the documents data
        ds = objLoad.load(SQL_LOAD_TEMPLATES, args)
        objLoad = Nothing

        ' Put the returned values into the array
        For Each row In ds.Tables(0).Rows
            objLoad = New Documents
            objLoad.fill(row)
            alObjects.Add(objLoad)
            objLoad = Nothing
        Next

        ' Return an array of document objects
        Try
            Return CType(alObjects.ToArray(GetType(Documents)), Documents())
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns clauses and riders together (types "c" and "r"), ordered by name.
    ''' </summary>
    Public Shared Function loadNonTemplates() As Documents()
        Dim objLoad As Documents
        Dim ds As DataSet
        Dim row As DataRow
        Dim alObjects As New ArrayList
        Dim args As String() = Nothing
        objLoad = New Documents

        ' Load the documents data
        ds = objLoad.load(SQL_LOAD_RIDERS_CLAUSES, args)
        objLoad = Nothing

        ' Put the returned values into the array
        For Each row In ds.Tables(0).Rows
            objLoad = New Documents
            objLoad.fill(row)
            alObjects.Add(objLoad)
            objLoad = Nothing
        Next

        ' Return an array of document objects
        Try
            Return CType(alObjects.ToArray(GetType(Documents)), Documents())
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns only riders (type "r").
    ''' </summary>
    Public Shared Function loadRiders() As Documents()
        Dim objLoad As Documents
        Dim ds As DataSet
        Dim row As DataRow
        Dim alObjects As New ArrayList
        Dim args As String() = Nothing
        objLoad = New Documents

        ' Load the documents data
        ds = objLoad.load(SQL_LOAD_RIDERS, args)
        objLoad = Nothing

        ' Put the returned values into the array
        For Each row In ds.Tables(0).Rows
            objLoad = New Documents
            objLoad.fill(row)
            alObjects.Add(objLoad)
            objLoad = Nothing
        Next

        ' Return an array of document objects
        Try
            Return CType(alObjects.ToArray(GetType(Documents)), Documents())
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns only clauses (type "c").
    ''' </summary>
    Public Shared Function loadClauses() As Documents()
        Dim objLoad As Documents
        Dim ds As DataSet
        Dim row As DataRow
        Dim alObjects As New ArrayList
        Dim args As String() = Nothing
        objLoad = New Documents

        ' Load the documents data
        ds = objLoad.load(SQL_LOAD_CLAUSES, args)
        objLoad = Nothing

        ' Put the returned values into the array
        For Each row In ds.Tables(0).Rows
            objLoad = New Documents
            objLoad.fill(row)
            alObjects.Add(objLoad)
            objLoad = Nothing
        Next

        ' Return an array of document objects
        Try
            Return CType(alObjects.ToArray(GetType(Documents)), Documents())
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function save() As Boolean
        ' Update or insert this document to the database
        Dim args As String()
        ' A positive ID means the row exists and is updated; the ID is also the last argument
        ' because it fills the WHERE clause of SQL_UPDATE.
        If ID > 0 Then
            args = New String() {type, name, description, CStr(length), extension, CStr(ID)}
            If updateRecord(CStr(ID), args) Then
                Return True
            Else
                Return False
            End If
        Else
            args = New String() {type, name, description, CStr(length), extension}
            ' The ID returned by the insert replaces 0, so a second save of the same object
            ' updates instead of inserting again.
            ID = insertRecord(args)
            If ID >= 0 Then
                Return True
            Else
                Return False
            End If

        End If
    End Function
    ''' <summary>
    ''' Previews when display is True, else prints numCopies times; prt may carry a copy count as
    ''' "name#n", and the printer used is returned in that same form, or "" when the print dialog is
    ''' cancelled.
    ''' </summary>
    Public Function printDoc(ByVal display As Boolean, ByVal raw As Boolean, Optional ByVal prt As String = "", Optional ByVal numCopies As Integer = 1) As String
        Dim copies As Integer
        Dim prd As PrintDialog
        Dim imageDoc As Boolean = False
        editor = New WPDLLInt

        ' The editor is started and set to general mode before any file is loaded, and
        ' processField is attached so fields merged in setUpPage get their text from this object.
        editor.EditorStart("Sample Licensee", "YOUR-LICENSE-KEY")
        editor.SetEditorMode(EditorMode.emGeneral, EditorXMode.emxNone, EditorGUI.egShowPageBreaks, EditorGUI.egHideLineNumber)
        AddHandler editor.OnFieldGetText, AddressOf processField

        Dim pdp As PrintPreviewDialog
        Dim pdoc As New PrintDocument
        Dim fp As String = ""
        Dim ext As String = extension.Trim

        ' A non-empty extension selects the image path: printDoc_Image becomes the page handler
        ' for both preview and printing.
        If ext <> "" Then
            AddHandler pdoc.PrintPage, AddressOf Me.printDoc_Image
            imageDoc = True
        End If
        ' Counters start at zero for each print run so numbering restarts in every document.
        ol = 0
        pn = 0
        fileName = name
        Dim sp As strPageSetup
        ' Stored page settings are applied to the PrintDocument only when getPageSettings returns
        ' a page in sp.pag.
        sp = getPageSettings(fileName)
        printRaw = raw  ' Used so mark text isn't displayed in report
        ' Only rich-text documents get a file path; for image documents fp stays empty and the
        ' image handler builds its own paths.
        If ext.Trim() = "" Then
            Try
                fp = datPath + "\" + fileName + ".rtf"
                pdoc.DocumentName = fp
            Catch ex As Exception
                MsgBox(ex.Message())
            End Try
        End If
        If Not IsNothing(sp.pag) Then
            setPageSettings(sp, pdoc)
        End If

        If display Then
            ' The editor is loaded here even for preview, but rich text is previewed through
            ' RichTextBoxEx from fp and not through the editor.
            setUpPage(ol, pn)
            If Not imageDoc Then
                ' Rich text is previewed from its file through the page handlers below.
                myRichTextBoxEx = New RichTextBoxEx
                myRichTextBoxEx.LoadFile(fp)
                AddHandler pdoc.BeginPrint, AddressOf printDoc_BeginPrint
                AddHandler pdoc.PrintPage, AddressOf printDoc_PrintPage
                AddHandler pdoc.EndPrint, AddressOf printDoc_EndPrint
            End If
            ' The preview draws through whichever PrintPage handler was attached above.
            pdp = New PrintPreviewDialog
            pdp.Document = pdoc
            pdp.Height = 780
            pdp.Width = 1024
            pdp.ShowDialog()
        Else
            Dim npos As Long
            Dim nn As Integer
            If Trim(prt) <> "" Then

                ' IndexOf is zero-based and Mid is one-based: for "Office#3", npos is 6, Mid(prt,
                ' 8) gives "3" and Mid(prt, 1, 6) gives "Office".
                npos = prt.IndexOf("#")
                ' A count of zero or one that is not numeric falls back to one copy; a "#" in the
                ' first position is not treated as a separator.
                If npos > 0 Then
                    nn = Val(Mid(prt, npos + 2))
                    copies = IIf(nn > 0, nn, 1)
                    prt = Mid(prt, 1, npos)
                Else
                    copies = 1
                End If
                pdoc.PrinterSettings.PrinterName = prt
                pdoc.PrinterSettings.Copies = copies
            Else
                Try
                    prd = New PrintDialog
                    prd.Document = pdoc
                    ' On cancel the editor is freed and the handler detached before returning "",
                    ' so nothing is printed.
                    If prd.ShowDialog = DialogResult.Cancel Then           ' Allow the user to chooose the printer.
                        editor.DisposeEditor()
                        RemoveHandler editor.OnFieldGetText, AddressOf processField
                        Return ""
                    End If
                    prt = prd.PrinterSettings.PrinterName
                    copies = prd.PrinterSettings.Copies
                    ' printDuplex is set only when the dialog is used; a printer named in prt
                    ' keeps its existing value.
                    printDuplex = IIf(prd.PrinterSettings.Duplex <> 0, 2, 1)
                Catch ex As Exception
                    MsgBox("Error selecting printer: " + ex.Message)
                End Try

            End If
            ' The editor prints to the same printer as the PrintDocument, with the duplex mode
            ' chosen above.
            editor.SelectPrinter(prt)
            editor.Memo.PrintParameter.DuplexMode = printDuplex
            ' Rich-text documents are loaded again so the editor holds fresh text before printing.
            If ext.Trim() = "" Then ' This is a new style template
                setUpPage(ol, pn)
            End If
            ' Each pass prints the whole document once, through the PrintDocument for images and
            ' through the editor for rich text.
            For nn = 1 To numCopies
                If imageDoc Then
                    pdoc.Print()
                Else
                    editor.wpaProcess("Print", "")
                End If


            Next


        End If
        editor.DisposeEditor()
        ' Gives a string such as "Office#3" that can be passed back as prt to print to the same
        ' printer with the same count.
        Return prt + "#" + Format(copies, "##")
    End Function
    ''' <summary>
    ''' Runs at the start of each print or preview rendering, so a preview drawn again starts from
    ''' the first character.
    ''' </summary>
    Private Sub printDoc_BeginPrint( _
            ByVal sender As Object, _
            ByVal e As System.Drawing.Printing.PrintEventArgs)
        '   Start at the beginning of the text 
        m_nFirstCharOnPage = 0
    End Sub
    ''' <summary>
    ''' FormatRange draws as much text as fits on the page and returns where the next page should
    ''' start; another page is requested until that index reaches TextLength.
    ''' </summary>
    Private Sub printDoc_PrintPage( _
            ByVal sender As Object, _
            ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        '   Format the page and print it 
        m_nFirstCharOnPage = myRichTextBoxEx.FormatRange(False, e, m_nFirstCharOnPage, myRichTextBoxEx.TextLength)
        '   Check whether there is more text for more pages 

        If m_nFirstCharOnPage < myRichTextBoxEx.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub
    ''' <summary>
    ''' Releases what FormatRange cached once the last page is done.
    ''' </summary>
    Private Sub printDoc_EndPrint( _
            ByVal sender As Object, _
            ByVal e As System.Drawing.Printing.PrintEventArgs)
        '   Clean up cached information after printing 
        myRichTextBoxEx.FormatRangeDone()

    End Sub
    ''' <summary>
    ''' Draws one page: the image stretched to the page, then each .fld entry at its position;
    ''' HasMorePages is always False.
    ''' </summary>
    Private Sub printDoc_Image(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        '   Print a document that is based on an image file
        Dim strdat As String
        Dim lst() As String
        Dim im As Image
        Dim fnt As New Font("Times New Roman", 12)
        Dim pages As Integer = 0
        Dim ol As Integer = 0
        Dim bnds As RectangleF
        Dim fieldText As String
        ' The image is built from bytes in memory, so the file itself is not kept open while the
        ' image is in use.
        im = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(datPath + "\" + name + "." + extension)))
        ' The field places are in hundredths of an inch, but Mono's printer Graphics draws text
        ' at one point a unit (it places the image as .NET does).
        Dim scale As Single = IIf(System.Type.GetType("Mono.Runtime") Is Nothing, 1, 0.72)
        ' Only width and height are replaced, so the image keeps its origin and is stretched to
        ' fill the page.
        bnds = im.GetBounds(GraphicsUnit.Document)
        bnds.Width = e.PageBounds.Width
        bnds.Height = e.PageBounds.Height
        e.Graphics.DrawImage(im, bnds)


        ' Now process each of the lines in the .fld file and print them out
        Dim x As Single
        Dim y As Single
        Dim parser As Microsoft.VisualBasic.FileIO.TextFieldParser
        pages = 0
        ol = 0

        Try

            ' Each .fld line holds the field text, then x and y, separated by commas.
            parser = My.Computer.FileSystem.OpenTextFieldParser(datPath + "\" + name + ".fld")
            parser.SetDelimiters(",")

            While Not parser.EndOfData
                lst = parser.ReadFields()
                fieldText = lst.GetValue(0).ToString()
                ' A leading "^" marks a wrapped value: Mid removes the first and last characters,
                ' so "^Name^" becomes "Name".
                If Mid(fieldText, 1, 1) = "^" Then
                    strdat = Mid(fieldText, 2, fieldText.Length() - 2)
                Else
                    strdat = fieldText
                End If
                If Not printRaw Then
                    ' A renter block's RTF paragraphs are drawn as lines.
                    strdat = processImageField(strdat, pages, ol).Replace("\par ", vbCrLf)
                End If
                ' Positions scale by 98 and then by scale: an x of 1.5 gives 147 on .NET and
                ' 105.84 on Mono.
                x = Val(lst.GetValue(1).ToString()) * 98 * scale
                y = Val(lst.GetValue(2).ToString()) * 98 * scale
                e.Graphics.DrawString(strdat, fnt, Brushes.Black, x, y)
            End While
        Catch ex As Exception
        Finally
            ' parser is still Nothing if the file could not be opened, so it is closed only when
            ' set; a read error ends the loop but keeps what was drawn.
            If Not IsNothing(parser) Then parser.Close()
        End Try
        im.Dispose()
        fnt.Dispose()
        e.HasMorePages = False
    End Sub
    ''' <summary>
    ''' Loads the document file into editor and merges its fields; editor must already exist. ol and
    ''' pn are not used, and the returned string is always empty.
    ''' </summary>
    Public Function setUpPage(ByRef ol As Integer, ByRef pn As Integer) As String
        ' Load editor with text
        Dim sx As String = ""
        Dim opErr As Boolean = False
        Dim strDat As String = ""
        fileName = name
        ' A name with no dot gets ".rtf", so "Lease" loads datPath\Lease.rtf while "Lease.doc" is
        ' used as given.
        If InStr(fileName, ".") = 0 Then
            fileName = fileName + ".rtf"
        End If
        Try
            editor.Memo.LoadFromFile(datPath + "\" + fileName, False, "")
            ' Text marked as special hidden is hidden before merging.
            editor.SpecialTextAttr(SpecialTextSel.hsSpecialHidden).Hidden = True
            ' The "cl-*" merge runs before the empty-pattern call, so clause fields are handled by
            ' processField first.
            editor.Memo.MergeText("cl-*")
            editor.Memo.MergeText("")                        'Clear the field definitions
            Return strDat
        Catch ex As Exception
            MsgBox("Error opening document file(" + fileName + "): " + ex.Message())
            Return strDat
        End Try

    End Function
    ''' <summary>
    ''' Editor callback for one merge field named f; the text chosen is written to
    ''' Contents.StringValue, which is set even when nothing matches.
    ''' </summary>
    Public Sub processField(ByVal Sender As System.Object, ByVal Editor As System.Int32, ByVal f As System.String, ByVal Contents As IWPFieldContents)
        ' Process a field in the prepared form
        Dim rIdx As Integer
        Dim fval As Object = Nothing
        Dim strDat As String = ""

        ' Open the text file and place it
        If Mid(f, 1, 1) = "\" Then      ' This is a command field
            ' Each command field (name starting with "\") gets the next number, so the third one
            ' shows "3".
            ol = ol + 1
            strDat = Format(ol, "###")
        Else
            Dim sp As Integer = InStr(f, ":")
            ' For "cl-x:Terms" the colon is at 5, and Mid(f, 6) reads datPath\Terms.rtf as the
            ' field text.
            If sp > 0 And LCase(f).StartsWith("cl-") Then  ' This is a clause


                Try
                    Dim tr As IO.TextReader = New IO.StreamReader(datPath + "\" + Mid(f, sp + 1) + ".rtf")
                    strDat = tr.ReadToEnd()
                    tr.Close()
                    ' The field is deleted once the clause text is read; if the file cannot be
                    ' read the error is ignored and the text stays empty.
                    Contents.DeleteField()
                Catch ex As Exception

                End Try
            Else
                Select Case f
                    Case PRINT_FIELD_PAGE_BREAK
                        ' Chr(12) is a form feed.
                        strDat = Chr(12)
                    Case PRINT_FIELD_PAGE_NUMBER
                        ' pn counts page-number fields met in this run, so the second one shows
                        ' "2".
                        pn = pn + 1
                        strDat = Format(pn, "#####")
                    Case PRINT_FIELD_DATE_SHORT
                        strDat = Format(Now, "Short Date")
                    Case PRINT_FIELD_DATE_LONG
                        strDat = Format(Now, "MMMM d, yyyy")
                    Case Else
                        Dim j As Integer
                        Dim rnt As clsRenter
                        Dim ex As Exception
                        If InStr(LCase(f), "renter") > 0 Then
                            ' A renter field may carry an index: "renter:2" gives rIdx 2 and f
                            ' "renter", "renter:0" gives -2, and without a colon rIdx stays 0.
                            j = InStr(f, ":")
                            If j > 0 Then
                                rIdx = Val(Mid(f, j + 1))
                                If rIdx <= 0 Then
                                    rIdx = -2
                                End If
                                f = Mid(f, 1, j - 1)
                            End If

                        End If
                        Try                        ' Try to look for a field value 
                            ' Unknown fields and lookup errors leave strDat empty.
                            fval = printClass.getField(f, rIdx)
                            If Not (IsNothing(fval)) Then ' See if this is a known field
                                ' The value's runtime type name picks the format, so a type not
                                ' listed gives empty text.
                                Select Case fval.GetType().ToString
                                    Case "LeaseMaker.clsRenter"  ' Process a renter
                                        rnt = CType(fval, clsRenter)

                                        ' A renter becomes an RTF block of name, address lines
                                        ' that are not blank, then city, state and zip, each
                                        ' ending in "\par ".
                                        strDat = rnt.getName() + "\par "
                                        If Trim(rnt.getAddress1()) <> "" Then
                                            strDat = strDat + rnt.getAddress1() + "\par "
                                        End If
                                        If Trim(rnt.getAddress2()) <> "" Then
                                            strDat = strDat + rnt.getAddress2() + "\par "
                                        End If
                                        strDat = strDat + rnt.getCity() + ", " + rnt.getState() + " " + rnt.getZip() + "\par "
                                    Case "System.String"
                                        strDat = CStr(fval)
                                    Case "System.Int32", "System.Int64", "System.Int16"
                                        ' Whole numbers have no separators ("1234"), and decimals
                                        ' get thousands separators and two places, so 1234.5
                                        ' becomes "1,234.50".
                                        strDat = Format(fval, "##########")
                                    Case "System.DateTime"
                                        strDat = Format(fval, "Short Date")
                                    Case "System.Decimal", "System.Double", "System.Single"
                                        strDat = Format(fval, "###,###.00")
                                    Case Else
                                        ' shouldn't get here
                                End Select

                            End If
                        Catch ex

                        End Try
                End Select
            End If

        End If
        Contents.StringValue = strDat

    End Sub
    ''' <summary>
    ''' Image-page version of processField that returns the text instead of writing it into the
    ''' editor; the counters passed ByRef come from printDoc_Image.
    ''' </summary>
    Protected Function processImageField(ByVal f As String, ByRef ol As Integer, ByRef pn As Integer) As String
        Dim rIdx As Integer
        Dim fval As Object = Nothing
        Dim strDat As String = ""
        If Mid(f, 1, 1) = "\" Then      ' This is a command field
            ol = ol + 1
            strDat = Format(ol, "###")
        Else
            Dim sp As Integer = InStr(f, ":")
            ' A colon without "renter" is read as a form reference: "12:x" loads document 12.
            If sp > 0 And InStr(LCase(f), "renter") <= 0 Then           ' This is a form
                Try
                    Dim doc As Documents
                    Dim formId As Integer = CInt(Val(Mid(f, 1, sp - 1)))
                    doc = Documents.load(Str(formId))
                    If Not IsNothing(doc) Then
                        doc.editor = New WPDLLInt
                        ' The loaded document gets its own editor and loads its file; the field
                        ' text is what setUpPage returns.
                        strDat = doc.setUpPage(ol, pn)
                    End If
                Catch ex As Exception

                End Try
            Else
                ' Remaining cases match processField, so both paths format the same field names
                ' the same way.
                Select Case f
                    Case PRINT_FIELD_PAGE_BREAK
                        strDat = Chr(12)
                    Case PRINT_FIELD_PAGE_NUMBER
                        pn = pn + 1
                        strDat = Format(pn, "#####")
                    Case PRINT_FIELD_DATE_SHORT
                        strDat = Format(Now, "Short Date")
                    Case PRINT_FIELD_DATE_LONG
                        strDat = Format(Now, "MMMM d, yyyy")
                    Case Else
                        Dim j As Integer
                        Dim rnt As clsRenter
                        Dim ex As Exception
                        If InStr(LCase(f), "renter") > 0 Then
                            j = InStr(f, ":")
                            If j > 0 Then
                                ' Same renter index rule as processField: no index or a
                                ' non-positive one gives -2 or 0.
                                rIdx = Val(Mid(f, j + 1))
                                If rIdx <= 0 Then
                                    rIdx = -2
                                End If
                                f = Mid(f, 1, j - 1)
                            End If

                        End If
                        Try                        ' Try to look for a field value 
                            fval = printClass.getField(f, rIdx)
                            If Not (IsNothing(fval)) Then ' See if this is a known field
                                Select Case fval.GetType().ToString
                                    ' Renter lines end in "\par ", which printDoc_Image turns into
                                    ' line breaks before drawing.
                                    Case "LeaseMaker.clsRenter"  ' Process a renter
                                        rnt = CType(fval, clsRenter)

                                        strDat = rnt.getName() + "\par "
                                        If Trim(rnt.getAddress1()) <> "" Then
                                            strDat = strDat + rnt.getAddress1() + "\par "
                                        End If
                                        If Trim(rnt.getAddress2()) <> "" Then
                                            strDat = strDat + rnt.getAddress2() + "\par "
                                        End If
                                        strDat = strDat + rnt.getCity() + ", " + rnt.getState() + " " + rnt.getZip() + "\par "
                                    Case "System.String"
                                        strDat = CStr(fval)
                                    Case "System.Int32", "System.Int64", "System.Int16"
                                        strDat = Format(fval, "##########")
                                    Case "System.DateTime"
                                        strDat = Format(fval, "Short Date")
                                    Case "System.Decimal", "System.Double", "System.Single"
                                        strDat = Format(fval, "###,###.00")
                                    Case Else
                                        ' shouldn't get here
                                End Select

                            End If
                        Catch ex

                        End Try
                End Select
            End If
        End If
        Return strDat
    End Function
    ''' <summary>
    ''' Same case-insensitive check as the constructor; an invalid type shows a message and leaves
    ''' the current type unchanged.
    ''' </summary>
    Public Sub setType(ByVal type As String)
        Dim i As Short
        Dim validDocType As Boolean
        For i = 0 To UBound(docTypes)
            If LCase(type) = LCase(docTypes(i)) Then
                validDocType = True
                Exit For
            End If
        Next
        If Not validDocType Then
            MsgBox("Document type not valid")
            Exit Sub
        End If
        Me.type = type
    End Sub
    ''' <summary>
    ''' A blank or all-space name is refused and the old name kept.
    ''' </summary>
    Public Sub setName(ByVal name As String)
        If Trim(name) = "" Then
            MsgBox("Name cannot be empty")
            Exit Sub
        End If
        Me.name = name
    End Sub
    ''' <summary>
    ''' Description and extension are stored without checks; an extension changes which print path
    ''' printDoc takes.
    ''' </summary>
    Public Sub setDescription(ByVal description As String)
        Me.description = description
    End Sub
    Public Sub setExtension(ByVal extension As String)
        Me.extension = extension
    End Sub
    ''' <summary>
    ''' Stays 0 until the object is filled from a row or inserted by save.
    ''' </summary>
    Public Function getId() As Integer
        Return ID
    End Function
    Public Function getDocType() As String
        Return type
    End Function
    Public Function getName() As String
        Return name
    End Function
    Public Function getDescription() As String
        Return description
    End Function
    Public Function getExtension() As String
        Return extension
    End Function
End Class
