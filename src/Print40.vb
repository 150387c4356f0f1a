' Picks a printer for a machine, print group and reference group from ST_PrinterSettings rows
' loaded once at construction. It makes that printer the Windows default through the win.ini
' profile and prints HTML through an automated Internet Explorer instance. Callers call GetPrinter
' first, which by default also calls SetPrinter, and then pass the returned PrinterDetails to
' Print. The HTML path takes no printer argument, so it prints to whatever the default printer is
' at that moment. _CurrentPrinterName remembers the last name written, so repeated requests for
' the same printer skip the profile write.
Imports System.Runtime.InteropServices
Imports MelmeRia.clsPrinterSettings

Public Class Print40
    Private Const HWND_BROADCAST = &HFFFF&
    Private Const WM_WININICHANGE = &H1A&
    ''' <summary>
    ''' Filled once in the constructor with every non-deleted row, and GetPrinter filters this copy
    ''' in memory, so this instance never sees rows added or soft-deleted later.
    ''' </summary>
    Private _PrinterSettings As DataTable
    Private _CurrentPrinterName As String = Nothing

    ''' <summary>
    ''' HTML is the first member and has value 0, so a new PrinterDetails has PrintType HTML until
    ''' GetPrinter sets ASCII.
    ''' </summary>
    Public Enum PRINTER_TYPE As Integer
        HTML
        ASCII
        DOUCUMENT
    End Enum

    Public Structure PrinterDetails
        Dim PrinterName As String
        Dim PrintType As PRINTER_TYPE
    End Structure

    <DllImport("kernel32.dll", EntryPoint:="WriteProfileString")> Private Shared Function WriteProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String) As Boolean
    End Function
    Private Declare Function GetProfileString Lib "kernel32" Alias "GetProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer) As Integer
    <DllImport("kernel32.dll", SetLastError:=True)> Private Shared Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    End Function
    <System.Runtime.InteropServices.DllImport("user32.dll", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)> _
    Public Shared Function SendNotifyMessage(ByVal hWnd As IntPtr, _
    ByVal msg As UInt32, ByVal wParam As UIntPtr, ByVal lParam As IntPtr) As Boolean
    End Function
    <System.Runtime.InteropServices.DllImport("user32.dll", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)> _
    Private Shared Function SendMessage(ByVal hWnd As System.IntPtr, ByVal Msg As UInt32, ByVal wParam As System.IntPtr, ByVal lParam As System.IntPtr) As System.IntPtr
    End Function

    Public Sub New()

        Dim _Query As String = "SELECT * FROM ST_PrinterSettings WHERE IsDeleted=0"
        _PrinterSettings = DB.ExecuteQuery(_Query)

        ' SetDefaultPrinter returns its argument, or Nothing on error, so _CurrentPrinterName
        ' stays Nothing here. The first SetPrinter call with a non-empty name other than the skip
        ' marker therefore always writes the profile.
        _CurrentPrinterName = SetDefaultPrinter(_CurrentPrinterName)
    End Sub

    ''' <summary>
    ''' Tries four filters in order and takes the first row of the first filter that matches: this
    ''' machine with the exact reference group, machine '0' with it, this machine with reference
    ''' group 9999, then machine '0' with 9999. For example, MachineID "M1", COUNTER and reference
    ''' 5, with only a '0'/COUNTER/9999 row, falls through three empty results and uses that row.
    ''' </summary>
    Public Function GetPrinter(ByVal MachineID As String, ByVal PrinterGroupID As clsPrinterSettings.PRINT_GROUP, ByVal ReferenceGroupID As Integer, Optional ByVal bSetPrinter As Boolean = True) As PrinterDetails

        GetPrinter = New PrinterDetails
        Dim _foundRow() As DataRow
        Try
            _foundRow = _PrinterSettings.Select("MachineID='" & MachineID & "' AND SeparatorID=" & PrinterGroupID & " AND ReferenceGroupID=" & ReferenceGroupID & "", "")
            If _foundRow.Length = 0 Then
                'SEARCH for Default SYSTEM SETTING
                _foundRow = _PrinterSettings.Select("MachineID='0'" & " AND SeparatorID=" & PrinterGroupID & " AND ReferenceGroupID=" & ReferenceGroupID & "", "")
            End If
            If _foundRow.Length = 0 Then
                'SEARCH for LOCAL SETTING - ('PARTICULAR REFERENCE ID NOT FOUND')
                _foundRow = _PrinterSettings.Select("MachineID='" & MachineID & "'" & " AND SeparatorID=" & PrinterGroupID & " AND ReferenceGroupID=9999", "")
            End If
            If _foundRow.Length = 0 Then
                'SEARCH for Default SYSTEM SETTING - ('PARTICULAR REFERENCE ID NOT FOUND')
                _foundRow = _PrinterSettings.Select("MachineID='0'" & " AND SeparatorID=" & PrinterGroupID & " AND ReferenceGroupID=9999", "")
            End If
            If _foundRow.Length = 0 Then
                'No Settings found
                GetPrinter.PrinterName = _CurrentPrinterName
                GetPrinter.PrintType = PRINTER_TYPE.HTML
                GoTo foo
            End If
            ' A skip row turns the name into the marker "$DO_NOT_PRINT$", which SetPrinter and
            ' Print both check before doing anything.
            If _foundRow(0)("IsSkipPrinting") Then
                GetPrinter.PrinterName = "$DO_NOT_PRINT$"
            Else
                GetPrinter.PrinterName = _foundRow(0)("PrinterTitle").ToString
            End If
            If _foundRow(0)("IsPortPrinting") Then
                GetPrinter.PrintType = PRINTER_TYPE.ASCII
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
foo:
        ' Reached from the no-match branch and also after an exception, in which case the details
        ' hold whatever was set before the exception. Only HTML results change the Windows
        ' default; ASCII results leave it as it is.
        If bSetPrinter = True And GetPrinter.PrintType = PRINTER_TYPE.HTML Then SetPrinter(GetPrinter.PrinterName)
    End Function

    Public Sub SetPrinter(ByVal PrinterName As String)
        Try
            ' Skipping an unchanged name avoids a profile write and broadcast on every print.
            ' After that, _CurrentPrinterName is set whether or not a PrinterPorts entry was
            ' found.
            If PrinterName = _CurrentPrinterName Or PrinterName = "$DO_NOT_PRINT$" Then Exit Sub
            SetDefaultPrinter(PrinterName)
            _CurrentPrinterName = PrinterName
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the comma-separated PrinterPorts value for the name and writes the name, first field
    ''' and second field as the windows Device value. For example, "drv,PORT1:,15,45" gives Device
    ''' "Name,drv,PORT1:". If either field is empty, as when the name has no entry, nothing is
    ''' written, and the name is returned either way.
    ''' </summary>
    Private Function SetDefaultPrinter(ByVal NewPrinterName As String) As String
        Try
            Dim NewPrinter As String = ""
            Dim NewPort As String = ""
            Dim NewPrinterInfo As String
            Dim Tmp As String
            Dim pos2 As Integer
            Dim pOs As Integer

            Tmp = Space(1024)
            GetProfileString("PrinterPorts", NewPrinterName, "", Tmp, Len(Tmp))

            Dim _stringBuilder As New System.Text.StringBuilder(1024)
            GetPrivateProfileString("PrinterPorts", NewPrinterName, "", _stringBuilder, _stringBuilder.Capacity, "win.ini")

            pOs = InStr(Tmp, ",")
            If pOs > 0 Then
                NewPrinter = Left(Tmp, pOs - 1)
                pos2 = InStr(pOs + 1, Tmp, ",")
                If pos2 > 0 Then NewPort = Mid(Tmp, pOs + 1, pos2 - pOs - 1)
            End If

            If (Len(NewPrinter) > 0) And (Len(NewPort) > 0) Then
                NewPrinterInfo = NewPrinterName & "," & NewPrinter & "," & NewPort
                WriteProfileString("windows", "Device", NewPrinterInfo)
                ' SendNotifyMessage broadcasts WM_WININICHANGE so running applications pick up the
                ' new default, without this call waiting on each window.
                SendNotifyMessage(HWND_BROADCAST, WM_WININICHANGE, 0, 0)
            End If
            Return NewPrinterName
        Catch ex As Exception
            ShowError(Err)
            Return Nothing
        End Try
    End Function

    Public Sub Print(ByVal PrintDataObject As Object, ByVal PrinterDetail As PrinterDetails, Optional ByVal PrintCopies As Integer = 1, Optional ByVal ShowPreview As Boolean = False)
        Try
            If PrinterDetail.PrinterName = "$DO_NOT_PRINT$" Then Exit Sub
            Select Case PrinterDetail.PrintType
                Case PRINTER_TYPE.HTML
                    Dim ieBrowser As SHDocVw.InternetExplorer = New SHDocVw.InternetExplorerClass()
                    Try
                        Dim Missing As Object = System.Reflection.Missing.Value
                        ieBrowser.Navigate("about:blank", Missing, Missing, Missing, Missing)
                        ' Document is only usable once about:blank has finished loading, so
                        ' messages are pumped until then. The content is then written straight
                        ' into that document with clear and writeln.
                        While ieBrowser.Busy Or ieBrowser.ReadyState <> SHDocVw.tagREADYSTATE.READYSTATE_COMPLETE
                            Application.DoEvents()
                        End While
                        Dim ieDocument As mshtml.IHTMLDocument2 = TryCast(ieBrowser.Document, mshtml.IHTMLDocument2)
                        ieDocument.clear()
                        ieDocument.writeln(PrintDataObject)
                        ' Preview shows one dialog and ignores PrintCopies. Otherwise each copy is
                        ' sent without a prompt, and the loop waits for Busy to clear before
                        ' sending the next. A PrintCopies of 0 or less prints nothing, and a value
                        ' above 32767 overflows the Int16 counter.
                        If ShowPreview = True Then
                            ieBrowser.ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINTPREVIEW, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT, Missing, Missing)
                        Else
                            For c As Int16 = 1 To PrintCopies
                                ieBrowser.ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DONTPROMPTUSER, Missing, Missing)
                                While ieBrowser.Busy
                                    Application.DoEvents()
                                End While
                            Next
                        End If
                        ieDocument.close()
                    Finally
                        ' Quit runs even when writing or printing throws, so the Internet Explorer
                        ' instance is closed.
                        ieBrowser.Quit()
                    End Try
                Case PRINTER_TYPE.ASCII
                Case PRINTER_TYPE.DOUCUMENT
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
End Class
