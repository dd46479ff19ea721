' Shared state and helpers for an add-in working against an iManage WorkSite session. The module
' holds the current session and folder, the trial flag, a document cap read from the registry, and
' log, report and metadata writers used by the rest of the program. CheckLicence writes a row
' limit onto iSession and GetCaptionName reads attribute captions through iFolder, so both objects
' must be assigned before those calls. WriteLog, StripString and GetCaptionName are stateless
' apart from that folder reference.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net.Mail
Imports Com.Interwoven.WorkSite.iManage
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports Microsoft.Win32

Module Globals

    ''' <summary>
    ''' Machine-wide registry key from which MaxDocs is read; the user key below mirrors the same
    ''' subpath under HKEY_CURRENT_USER.
    ''' </summary>
    Public Const SOFTWARE_REG_ENTRY As String = "HKEY_LOCAL_MACHINE\Software\TorneFen\ObviVio\"
    Public Const SOFTWARE_REG_ENTRY_USER As String = "HKEY_CURRENT_USER\Software\TorneFen\ObviVio\"


    Public bolProcessing As Boolean
    Public bolTrial As Boolean
    ''' <summary>
    ''' Must be assigned before GetCaptionName runs, since that function reads iFolder.Database.
    ''' </summary>
    Public iFolder As IManFolder
    ''' <summary>
    ''' Must be assigned before CheckLicence runs, since that routine sets
    ''' iSession.MaxRowsForSearch.
    ''' </summary>
    Public iSession As IManSession
    ''' <summary>
    ''' Read once, when the module is first touched. If the MaxDocs value is missing, the default
    ''' string "9999" is converted, giving 9999. A stored value must be a whole number in Integer
    ''' range for CInt to accept it.
    ''' </summary>
    Public intMax As Integer = CInt(My.Computer.Registry.GetValue(SOFTWARE_REG_ENTRY, "MaxDocs", "9999"))

    Public bolLog As Boolean
    ''' <summary>
    ''' Each of these writers can be passed to WriteLog as its target; the module itself only
    ''' declares them.
    ''' </summary>
    Public flog As System.IO.StreamWriter
    Public freport As System.IO.StreamWriter
    Public fmetadata As System.IO.StreamWriter


    ''' <summary>
    ''' Joins every context item's name with a trailing "| " separator, so items A and B give "A| B|
    ''' ".
    ''' </summary>
    Public Sub ShowContextItems(ByVal mContext As IMANEXTLib.ContextItems)

        Dim sItems As String = ""

        For Each rContext As IMANEXTLib.ContextItem In mContext
            sItems = sItems + rContext.Name + "| "
        Next

    End Sub

#Region "Licence"
    ''' <summary>
    ''' Run when a command starts. No rule in the add-in accepts the licence key stored at install
    ''' (LicenseKey), so every key is refused and the trial holds: frmTrial is shown and the session
    ''' lists at most 10 documents a folder, while intMax keeps its value.
    ''' </summary>
    Public Sub CheckLicence()
        bolTrial = True
        If bolTrial = True Then
            iSession.MaxRowsForSearch = 10
            ' ShowDialog is modal, so the command waits here until the trial form is closed.
            Dim oTrial As New frmTrial
            oTrial.ShowDialog()
        Else
            iSession.MaxRowsForSearch = intMax
        End If
    End Sub
#End Region

#Region "Write to Log file"
    ''' <summary>
    ''' Writes nothing unless verbose is True. When it writes, the line starts with the current
    ''' local time, then two spaces, then the text.
    ''' </summary>
    Public Sub WriteLog(ByRef logfile As System.IO.StreamWriter, ByRef verbose As Boolean, ByRef strVal As String)
        ' Any failure while writing, such as a writer that is Nothing or already closed, is caught
        ' and ignored, so logging can never stop the caller.
        Try
            Dim TimeStamp As System.DateTime
            TimeStamp = Now()
            If verbose = True Then
                logfile.WriteLine(TimeStamp & "  " & strVal)
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Strip String"
    ''' <summary>
    ''' Cuts the string at its first NUL character and returns the result. Because nVer is ByRef,
    ''' the caller's variable is shortened too. An empty string skips the loop and comes back
    ''' unchanged.
    ''' </summary>
    Public Function StripString(ByRef nVer As String)

        For i As Object = 1 To Len(nVer)

            Try
                Dim sChar As Object = Mid(nVer, i, 1)
                Dim aChar As Object = Asc(sChar)
                ' Asc gives the character code, and comparing it with False holds only for code 0.
                ' For example, "abc" & Chr(0) & "xyz" is cut at i = 4 to Left(nVer, 3), which is
                ' "abc".
                If aChar = False Then
                    nVer = Left(nVer, i - 1)
                    Return nVer
                End If
            Catch ex As Exception

            End Try

        Next

        Return nVer
    End Function
#End Region

#Region "Get Caption Name"
    ''' <summary>
    ''' Maps a field code to a display label. FN, WN and SR have fixed labels. A numeric code is
    ''' looked up in the folder's database attribute definitions. Any other text returns "".
    ''' </summary>
    Public Function GetCaptionName(ByRef field As String) As String
        Dim IManDB As IManDatabase
        IManDB = iFolder.Database

        Dim intField As Short
        Dim retVal As String
        retVal = ""

        Select Case field

            Case "FN"
                retVal = "Filename"

            Case "WN"
                retVal = "Workspace Name"

            Case "SR"
                retVal = "Server"

            Case Else

                ' IsNumeric also accepts decimals, and CShort rounds them, so "3.7" becomes
                ' attribute 4. A value outside Short range makes CShort throw.
                If IsNumeric(field) Then
                    intField = CShort(field)
                    retVal = IManDB.AttributeDefinitions.Item(intField).Caption
                    ' The fixed table is used only when the database gives a blank caption. For
                    ' example, "3" with a blank caption yields "Description". Codes 55 to 59 and
                    ' codes above 82 have no entry and stay "".
                    If retVal = "" Then
                        If intField = 0 Then retVal = "Database"
                        If intField = 1 Then retVal = "Doc Num"
                        If intField = 2 Then retVal = "Version"
                        If intField = 3 Then retVal = "Description"
                        If intField = 4 Then retVal = "Name"
                        If intField = 5 Then retVal = "Author"
                        If intField = 6 Then retVal = "Operator"
                        If intField = 7 Then retVal = "Doc Type"
                        If intField = 8 Then retVal = "Doc Class"
                        If intField = 9 Then retVal = "Sub Class"
                        If intField = 10 Then retVal = "Edit Date"
                        If intField = 11 Then retVal = "Create date"
                        If intField = 12 Then retVal = "Retain Days"
                        If intField = 13 Then retVal = "Size"
                        If intField = 14 Then retVal = "Indexable"
                        If intField = 15 Then retVal = "Is Related"
                        If intField = 16 Then retVal = "Location"
                        If intField = 17 Then retVal = "Default Security"
                        If intField = 18 Then retVal = "Last User"
                        If intField = 19 Then retVal = "In Use By"
                        If intField = 20 Then retVal = "Net Node"
                        If intField = 21 Then retVal = "In Use"
                        If intField = 22 Then retVal = "Checked out"
                        If intField = 23 Then retVal = "Archived"
                        If intField = 24 Then retVal = "Comments"
                        If intField = 25 Then retVal = "Custom1"
                        If intField = 26 Then retVal = "Custom2"
                        If intField = 27 Then retVal = "Custom3"
                        If intField = 28 Then retVal = "Custom4"
                        If intField = 29 Then retVal = "Custom5"
                        If intField = 30 Then retVal = "Custom6"
                        If intField = 31 Then retVal = "Custom7"
                        If intField = 32 Then retVal = "Custom8"
                        If intField = 33 Then retVal = "Custom9"
                        If intField = 34 Then retVal = "Custom10"
                        If intField = 35 Then retVal = "Custom11"
                        If intField = 36 Then retVal = "Custom12"
                        If intField = 37 Then retVal = "Custom13"
                        If intField = 38 Then retVal = "Custom14"
                        If intField = 39 Then retVal = "Custom15"
                        If intField = 40 Then retVal = "Custom16"
                        If intField = 41 Then retVal = "Custom17"
                        If intField = 42 Then retVal = "Custom18"
                        If intField = 43 Then retVal = "Custom19"
                        If intField = 44 Then retVal = "Custom20"
                        If intField = 45 Then retVal = "Custom21"
                        If intField = 46 Then retVal = "Custom22"
                        If intField = 47 Then retVal = "Custom23"
                        If intField = 48 Then retVal = "Custom24"
                        If intField = 49 Then retVal = "Custom25"
                        If intField = 50 Then retVal = "Custom26"
                        If intField = 51 Then retVal = "Custom27"
                        If intField = 52 Then retVal = "Custom28"
                        If intField = 53 Then retVal = "Custom29"
                        If intField = 54 Then retVal = "Custom30"
                        If intField = 60 Then retVal = "Custom1 Description"
                        If intField = 61 Then retVal = "Custom2 Description"
                        If intField = 62 Then retVal = "Custom3 Description"
                        If intField = 63 Then retVal = "Custom4 Description"
                        If intField = 64 Then retVal = "Custom5 Description"
                        If intField = 65 Then retVal = "Custom6 Description"
                        If intField = 66 Then retVal = "Custom7 Description"
                        If intField = 67 Then retVal = "Custom8 Description"
                        If intField = 68 Then retVal = "Custom9 Description"
                        If intField = 69 Then retVal = "Custom10 Description"
                        If intField = 70 Then retVal = "Custom11 Description"
                        If intField = 71 Then retVal = "Custom12 Description"
                        If intField = 72 Then retVal = "Custom29 Description"
                        If intField = 73 Then retVal = "Custom30 Description"
                        If intField = 74 Then retVal = "Author Description"
                        If intField = 75 Then retVal = "Operator Description"
                        If intField = 76 Then retVal = "Doc Type Description"
                        If intField = 77 Then retVal = "Doc Class Description"
                        If intField = 78 Then retVal = "Sub Class Description"
                        If intField = 79 Then retVal = "Last User Description"
                        If intField = 80 Then retVal = "In Use By Description"
                        If intField = 81 Then retVal = "Edit Time"
                        If intField = 82 Then retVal = "Extension"
                    End If
                End If
        End Select

        ' Assigning to the function name sets the return value. The IManDB reference is then
        ' released before the function exits.
        GetCaptionName = retVal
        IManDB = Nothing

    End Function
#End Region


End Module
