Imports System.IO
Imports System.Reflection
Imports System.Xml
Imports System.Runtime.InteropServices
Imports System.Diagnostics

''' <summary>
''' Writes each message to Directory\FilePrefix FileSuffix, e.g. C:\Logs\App.log. Each OpenLog moves
''' older copies one number up (App01.log, App02.log, ...) and starts the main file empty. A write
''' that would pass MaxSize kilobytes calls OpenLog first.
''' </summary>
Public Class TextLogTraceListener : Inherits TextWriterTraceListener

    'Public Constructors
    ''' <summary>
    ''' Das Tracelisteners from the default application configfile 
    ''' application_name.config
    ''' </summary>
    ''' <remarks></remarks>
    Sub New()
        MyBase.New()
        ' Any exception while reading the config or opening the log is swallowed, so this
        ' constructor never throws. A settings value that was not parsed keeps its default.
        Try
            '$Begin
            _IncludeTimeStamp = True
            'Lesen der aktuellen Konfigurationsdaten
            Dim MyConfigFile As String = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
            Dim MyDocument As New XmlDocument
            ' With no resolver, external DTDs and entities referenced by the file are not fetched.
            MyDocument.XmlResolver = Nothing
            If System.IO.File.Exists(MyConfigFile) Then
                'Configview : Es existiert eine Konfigurationsdatei
                'Configview : Konfigurationswerte aus der Datei holen
                Dim Tempstring As String
                MyDocument.Load(MyConfigFile)
                Dim condition As String = "configuration/system.diagnostics/trace/listeners"
                Dim rootNode As XmlElement = CType(MyDocument.SelectSingleNode(condition), XmlElement)
                If rootNode IsNot Nothing AndAlso rootNode.HasChildNodes Then
                    Dim I As Short
                    For I = 0 To rootNode.ChildNodes.Count - 1
                        Dim node As XmlNode
                        node = rootNode.ChildNodes(I)
                        ' Only add elements count. Comments, clear and remove entries are skipped.
                        If node.Name = "add" Then
                            Dim TempType As String
                            ' Every add element needs a type attribute; a missing one throws, the
                            ' outer Catch swallows it, and OpenLog is then skipped. A matched one
                            ' without initializeData keeps the defaults.
                            TempType = node.Attributes("type").Value.ToString
                            ' This is a substring match, so an assembly-qualified type name also
                            ' matches. Every matching element is parsed in turn, and later ones
                            ' override earlier values.
                            If TempType.IndexOf("Welrarel.TraceListeners.TextLogTraceListener") <> -1 AndAlso node.Attributes("initializeData") IsNot Nothing Then
                                Tempstring = node.Attributes("initializeData").Value.ToString
                                Dim TempArray() As String
                                ' Entries are comma separated, so no value may contain a comma;
                                ' "directoryName=C:\Logs, maxFileSize=1024" yields two entries.
                                TempArray = Tempstring.Split(CChar(","))
                                TempArray = CleanArray(TempArray)
                                ParseInitialSettings(TempArray)
                            End If
                        End If
                    Next
                End If
            End If
    
            'Configview : Öffne die TextLogdatei zum schreiben
            OpenLog()
            '$End
        Catch myException As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Das Tracelistener could be initialised with commadelimited string
    ''' Dir , MaxSize, MaxNumber, FilePrefix, FileSuffix
    ''' You could define all this values in your XML-configfile with the
    ''' InitializeData="...
    ''' </summary>
    ''' <param name="initializationData"></param>
    ''' <remarks></remarks>
    Sub New(ByVal initializationData As String)
        ' initializationData must not be Nothing. Unlike the default constructor, parsing errors
        ' such as a non-numeric size reach the caller here.
        _IncludeTimeStamp = True
        Dim MyArray() As String
        MyArray = initializationData.Split(CChar(","))
        MyArray = CleanArray(MyArray)
        ParseInitialSettings(MyArray)

        OpenLog()

    End Sub

    ''' <summary>
    ''' Each key is looked up on its own and key order does not matter. An absent key leaves its
    ''' field unchanged, so the property default still applies.
    ''' </summary>
    Private Sub ParseInitialSettings(ByVal MyArray As Array)
        Dim TempString As String
        Dim MyPosition As Integer
        'Configview : Hole das Verzeichnis zum schreiben
        MyPosition = IsInArray(MyArray, "directoryName")
        If MyPosition <> -1 Then
            TempString = CType(MyArray(MyPosition), String)
            _Directory = GetValue(TempString)
        End If

        'Configview : Hole die Dateigröße
        MyPosition = IsInArray(MyArray, "maxFileSize")
        If MyPosition <> -1 Then
            TempString = CType(MyArray(MyPosition), String)
            ' The value must fit a Short (at most 32767) or the conversion throws. 0 means unset
            ' and reads back as 512.
            _MaxSize = CShort(CType(GetValue(TempString), Integer))
        End If

        'Configview : Hole die Anzahl der Sicherungs-Files
        MyPosition = IsInArray(MyArray, "maxFileCount")
        If MyPosition <> -1 Then
            TempString = CType(MyArray(MyPosition), String)
            ' Same range rule as maxFileSize. Here 0 reads back as 5.
            _MaxNumber = CShort(CType(GetValue(TempString), Integer))
        End If

        'Configview : Hole den Dateinamenprefix
        MyPosition = IsInArray(MyArray, "filePrefix")
        If MyPosition <> -1 Then
            TempString = CType(MyArray(MyPosition), String)
            _FilePrefix = GetValue(TempString)
        End If

        'Configview : Hole die Dateinamensuffix
        MyPosition = IsInArray(MyArray, "fileSuffix")
        If MyPosition <> -1 Then
            TempString = CType(MyArray(MyPosition), String)
            _FileSuffix = GetValue(TempString)
        End If

        'Configview : Hole die TimeStamp
        MyPosition = IsInArray(MyArray, "includeTimeStamp")
        If MyPosition <> -1 Then
            TempString = CType(MyArray(MyPosition), String)
            ' Accepts True or False in any case, or a number where non-zero is True. Any other
            ' text throws.
            _IncludeTimeStamp = CType(GetValue(TempString), Boolean)
        End If


        'Configview : Hole den Caller
        MyPosition = IsInArray(MyArray, "includeCaller")
        If MyPosition <> -1 Then
            TempString = CType(MyArray(MyPosition), String)
            _IncludeCaller = CType(GetValue(TempString), Boolean)
        End If
    End Sub

    ''' <summary>
    ''' Cleans the entries in place and returns the same array. Tabs, CR LF pairs and lone CRs are
    ''' removed anywhere in an entry. Trim then removes only outer spaces, so a lone LF stays.
    ''' </summary>
    Private Function CleanArray(ByVal MyArray As Array) As Array
        'Configview : Räume das Array auf

        Dim MyPosition As Integer
        For MyPosition = 0 To MyArray.GetUpperBound(0)
            Dim Tempstring As String
            Tempstring = CType(MyArray(MyPosition), String)
            Tempstring = Tempstring.Replace(ControlChars.Tab, "")
            Tempstring = Tempstring.Replace(ControlChars.CrLf, "")
            Tempstring = Tempstring.Replace(ControlChars.Cr, "")
            Tempstring = Trim(Tempstring)
            MyArray(MyPosition) = Tempstring

        Next


        Return MyArray
    End Function

    ''' <summary>
    ''' Case-insensitive substring search over whole entries, values included. The first entry
    ''' containing the key wins, e.g. "maxfilesize" matches "  MaxFileSize='100'". Returns -1 if
    ''' none matches.
    ''' </summary>
    Private Function IsInArray(ByVal MyArray As Array, ByVal MyString As String) As Integer
        Dim MyPosition As Integer
        Dim MyLCString As String
        For MyPosition = 0 To MyArray.GetUpperBound(0)
            MyLCString = LCase(CType(MyArray(MyPosition), String))
            If MyLCString.IndexOf(LCase(MyString)) <> -1 Then
                Return MyPosition
            End If
        Next
        Return -1
    End Function

    Private Function GetValue(ByVal MyString As String) As String
        Dim MyNewString As String
        ' Takes everything after the first "=". Without "=", IndexOf gives -1 and the whole entry
        ' is returned. All single quotes are removed, so "filePrefix='App'" gives "App".
        MyNewString = MyString.Substring(MyString.IndexOf("=") + 1)
        MyNewString = MyNewString.Replace("'", "")
        Return MyNewString
    End Function

    ''' <summary>
    ''' the logging file muss be created new and the whole structure must be ceated first
    ''' 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub OpenLog()
        '$Begin
        Flush()

        ' Closing the writer releases the main file so it can be copied and reopened.
        Close()

        'Configview : Lösche die existierende MaxNumber Datei
        Dim MyString As String = Path.Combine(Directory, FilePrefix & FileSuffix)
        If File.Exists(Path.Combine(Directory, FilePrefix & Format(MaxNumber, "0#") & FileSuffix)) Then
            File.Delete(Path.Combine(Directory, FilePrefix & Format(MaxNumber, "0#") & FileSuffix))
        End If

        'Configview : Rotiere die Dateien anhand der Dateinamen um 1.
        'Process: Starte mit der Höchsten-Datei
        Dim MyNewNumber As Short
        ' Runs from the highest number down, so each backup is copied up before the slot below
        ' overwrites it. With MaxNumber 5: 04→05, 03→04, 02→03, 01→02, 00→01. "0#" pads to two
        ' digits. Copying with overwrite leaves each source file in place.
        For MyNewNumber = MaxNumber To 1 Step -1
            'Configview : Wenn die Datei existiert kopieren einen Sicherungslauf durchführen
            If File.Exists(Path.Combine(Directory, FilePrefix & Format(MyNewNumber - 1, "0#") & FileSuffix)) Then
                Dim MyCopyFile As String = Path.Combine(Directory, FilePrefix & Format(MyNewNumber - 1, "0#") & FileSuffix)
                'Configview : Schreibe die Werte in die Ziel-Datei
                File.Copy(MyCopyFile, Path.Combine(Directory, FilePrefix & Format(MyNewNumber, "0#") & FileSuffix), True)
            End If
        Next

        'Configview : Wenn die Original Logdatei existiert sichere die Daten.
        If File.Exists(MyString) Then
            ' The main log always becomes backup 01, replacing whatever the loop just copied
            ' there.
            File.Copy(MyString, Path.Combine(Directory, FilePrefix & "01" & FileSuffix), True)
        End If

        'Configview : Öffne das Trace Log
        Try
            If MyFile Is Nothing Then
                ' Append False truncates an existing file, so its earlier content survives only in
                ' backup 01. An IOException here is swallowed and leaves MyFile as Nothing, and
                ' Write then drops its messages until the next OpenLog.
                MyFile = New StreamWriter(MyString, False)
            Else
                MyFile = Nothing
                MyFile = New StreamWriter(MyString, False)
            End If
        Catch ioe As IOException
        End Try

        ' Write reads this path's length for the rotation check.
        CurrentFile = MyString

        '$End
    End Sub

    ''' <summary>
    ''' Closing the file and frees hte file resources
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Close()
        ' Errors are swallowed, including MyFile being Nothing, so Close and Flush never throw,
        ' even before a file was opened.
        Try
            MyFile.Flush()
            MyFile.Close()
        Catch ex As Exception
        End Try

    End Sub

    Public Overrides Sub Flush()
        Try
            MyFile.Flush()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Write a message to the tracelistener
    ''' </summary>
    ''' <param name="message">the message text</param>
    ''' <remarks></remarks>
    Public Overrides Sub Write(ByVal message As String)
        Dim TextString As String = ""
        ' Nothing and one exact fixed message text are dropped. Or evaluates both sides, but
        ' comparing Nothing with = treats it as "", so nothing throws.
        If Not (message Is Nothing Or message = "Xheo.Licensing") Then


            If IncludeTimeStamp Then
                ' Date and time use the current culture, so the prefix layout varies by machine.
                ' The prefix always ends with ", ".
                TextString = Now.ToShortDateString & " " & Now.ToLongTimeString & ", "
            End If

            'Configview : Stelle die ausgabe zusammen
            TextString = TextString & message

            'Configview : checke ob das Tracelog gerotatet werden muss.
            Dim MyFileNode As FileInfo = New FileInfo(CurrentFile)
            Dim MyFileSize As Long = MyFileNode.Length
            ' Adds bytes already on disk to the characters of the new text and compares with
            ' MaxSize kilobytes. With the default 512 the limit is 524288, so a 524000-byte file
            ' plus a 300-character message rotates first. Characters that encode to several bytes
            ' are counted as one. A message larger than the limit is still written whole after
            ' rotating.
            If (MyFileSize + TextString.Length) > MaxSize * 1024 Then
                Flush()
                Close()
                OpenLog()

            End If
            'Configview : logge die message
            If MyFile IsNot Nothing Then MyFile.Write(TextString)
            ' Flushing every message keeps FileInfo.Length current for the next size check.
            Flush()
            'Configview: Ende
        End If
    End Sub


    
    ''' <summary>
    ''' Writeline - is Part of the Tracelistener as well as Part of every Others Mustinherit Streammodels
    ''' </summary>
    ''' <param name="message">message to be written</param>
    ''' <remarks></remarks>
    Public Overrides Sub WriteLine(ByVal message As String)
        ' The CR LF counts toward the size check like any other text.
        Write(message & ControlChars.CrLf)
    End Sub

    Private _Directory As String
    ''' <summary>
    ''' Returns or sets the Directory for the log
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Directory() As String
        Get
            'Configview : Wenn kein Wert gesetzt ist hole das aktuelle Verzeichnis
            If _Directory Is Nothing Or _Directory = "." Then
                Dim TempString As String
                TempString = Assembly.GetCallingAssembly.Location
                ' For example, C:\App\Lib.dll gives C:\App.
                TempString = Path.GetDirectoryName(TempString)
                _Directory = TempString
            End If
            'Configview : Schneide einen evtl. Backslash nach dem Verzeichnis raus.
            If _Directory.LastIndexOf(Path.DirectorySeparatorChar) = _Directory.Length - 1 Then
                _Directory = _Directory.Substring(0, _Directory.Length - 1)

            End If
            Return _Directory
        End Get
        Set(ByVal Value As String)
            _Directory = Value
        End Set
    End Property

    Private _MaxSize As Short
    ''' <summary>
    ''' Specifies or gets the maximum Size in Kilobytes for the TraceLogFile
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' If No Size was set a default value of 512 will be set.
    ''' </remarks>
    Public Property MaxSize() As Integer
        Get
            ' Stored as a Short, so the setter throws above 32767. Setting 0 restores the default.
            If _MaxSize = 0 Then
                _MaxSize = 512
            End If
            Return _MaxSize
        End Get
        Set(ByVal Value As Integer)
            _MaxSize = CShort(Value)
        End Set
    End Property

    Private _MaxNumber As Short
    ''' <summary>
    ''' Specifies or gets the maximum Number of TraceLogFiles to maintain
    ''' </summary>
    ''' <value>truely Integer</value>
    ''' <returns></returns>
    ''' <remarks>
    ''' Ther maximum Value is Number of possible Files
    ''' Most realistic numeric Value should be less then 100.
    ''' If no Value is set a defaultvalue of 5 will be set.
    ''' </remarks>
    Public Property MaxNumber() As Integer
        Get
            ' Same storage and range rule as MaxSize. Backup numbers stay two digits only up to
            ' 99.
            If _MaxNumber = 0 Then
                _MaxNumber = 5
            End If
            Return _MaxNumber
        End Get
        Set(ByVal Value As Integer)
            _MaxNumber = CShort(Value)
        End Set
    End Property

    Private _FilePrefix As String
    ''' <summary>
    ''' Specifies or gets the constantpart of the tracelogFiles
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' Overwrite this property in the derived class in order to
    ''' supply a product or service specific file prefix.
    ''' If no Value is set the defaultValue of Welrarel will be set.
    ''' </remarks>
    Public Property FilePrefix() As String
        Get
            ' Only Nothing triggers the default and an empty string is kept. Because the setter
            ' trims, assigning Nothing stores "" rather than restoring the default.
            If _FilePrefix Is Nothing Then
                _FilePrefix = "Welrarel"
            End If
            Return _FilePrefix
        End Get
        Set(ByVal Value As String)
            _FilePrefix = Trim(Value)
        End Set
    End Property

    Private _FileSuffix As String
    ''' <summary>
    ''' Specifies or gets the extension or the logFilename
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' Overwrite this property in the derived class in order to
    ''' supply a product or service specific file suffix
    ''' If no Value is set the defaultValue .log will be set.
    ''' </remarks>
    Public Property FileSuffix() As String
        Get
            ' Same rules as FilePrefix.
            If _FileSuffix Is Nothing Then
                _FileSuffix = ".log"
            End If
            Return _FileSuffix
        End Get
        Set(ByVal Value As String)
            _FileSuffix = Trim(Value)
        End Set
    End Property

    Private _IncludeTimeStamp As Boolean
    ''' <summary>
    ''' Specifies or gets if a timestamp will be logged
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' Only Default: If no Value is set time Stamp will be used
    ''' </remarks>
    Public Property IncludeTimeStamp() As Boolean
        Get
            Return _IncludeTimeStamp
        End Get
        Set(ByVal Value As Boolean)
            _IncludeTimeStamp = Value
        End Set
    End Property

    Private _IncludeCaller As Boolean
    ''' <summary>
    ''' Specifies if the calling Productname/service will befor each line logged
    ''' </summary>
    Private Property IncludeCaller() As Boolean
        Get
            Return _IncludeCaller
        End Get
        Set(ByVal Value As Boolean)
            _IncludeCaller = Value
        End Set
    End Property

    Private _Name As String
    ''' <summary>
    ''' Specifies or gets the name of the trace listener
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' Sets the Name or Gets the name of the Tracelistener
    ''' </remarks>
    Public Overrides Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property

    Private MyFile As StreamWriter
    Private CurrentFile As String


    Public Overloads Overrides Sub Write(ByVal message As String, ByVal category As String)
        ' The category follows the timestamp, so "Error" and "disk full" give "<time>, Error: disk
        ' full".
        Write(category & ": " & message)
    End Sub


    Public Overloads Overrides Sub WriteLine(ByVal message As String, ByVal category As String)
        ' The line end is added after the message, not after the category.
        Write(category & ": " & message + ControlChars.CrLf)
    End Sub
End Class
