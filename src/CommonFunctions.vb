Imports System.Environment
Imports System.Text
Imports System.IO
Imports System.Security.Cryptography
Imports System.Reflection
Imports Microsoft.VisualBasic.FileIO
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst

''' <summary>
''' Shared helpers for the add-in: SolidWorks version and help handling, input validation, the trial
''' period check and the serial number check, which relies on SHA1StringHash.
''' </summary>
Module CommonFunctions

    Public Sub SWXVersionCheck(ByVal poswApp As SldWorks)
        
        Dim RevSwxFunction As Integer = 2007
    
        ' SWXVersion returns 0 when no revision is available, so that case also counts as older
        ' than 2007 and shows the message.
        If SWXVersion(poswApp) < RevSwxFunction Then
            poswApp.SendMsgToUser2(My.Application.Info.ProductName & ": " & My.Resources.LanguageRes.FormerVersion, 1, swMessageBoxBtn_e.swMbOk)
        End If
    
    End Sub

    Public Function SWXVersion(ByVal poswApp As SldWorks) As Integer
        Dim ActRevNr As String = poswApp.RevisionNumber
    
        ' SWX 2000	Rev. 8.0 Build Version 2000110908 	2000 
        ' SWX 2001	Rev. 9.0 Build Version 2001122402 	2001 
        ' SWX 2002	Rev. 10.0 Build Version 2002120408 	2002 
        ' SWX 2003	Rev. 11.0 Build Version 2003112011 	2003 
        ' SWX 2004	Rev. 12.0 Build Version 2004112210 	2004 
        ' SWX 2005	Rev. 13.0 Build Version 2005112212 	2005 
        ' SWX 2006	Rev. 14.0 Build Version 2006111707 	2006
        ' SWX 2007	Rev. 15.0 Build Version 2007111913 	2007 
    
        'Wenn Version ist nothing dann abbrechen
        If Not ActRevNr Is Nothing Then
            ' Takes the first two characters of the revision, for example "15.0" gives 15, and
            ' "8.0" gives "8.", which Val reads as 8.
            Dim ActVersionNr As Integer = Val(Microsoft.VisualBasic.Left(ActRevNr, 2))
            ' The major revision is mapped to a release year by adding 1992, so 15 becomes 2007
            ' and 8 becomes 2000, matching the table above.
            Dim SWXYear As Integer = 1992 + ActVersionNr
            Return SWXYear
    
            'Abfrage der SWX-Version
        Else
            Return 0
        End If
    End Function

    Public Sub ShowHelp(ByVal poswapp As SldWorks)
    
    
        Dim actPath As String
        Dim actApp As String
        Dim actChm As String
    
        Dim Lang As String = My.Resources.LanguageRes.Culture.TwoLetterISOLanguageName
    
        ' The invariant culture reports "iv" as its language code, and no help file exists under
        ' that code, so English is used instead.
        If Lang = "iv" Then Lang = "en"
    
        actPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        actApp = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
    
        ' The expected help file sits beside the assembly and is named <assembly>_<lang>.chm, for
        ' example MyAddIn_en.chm.
        actChm = actPath & "\" & actApp & "_" & Lang & ".chm"
    
        If My.Computer.FileSystem.FileExists(actChm) = True Then
    
            Process.Start(actChm)
    
        Else
    
            ' If no help file exists for the current language, the German file is tried before the
            ' user is told that no help is available.
            Lang = "de"
            actChm = actPath & "\" & actApp & "_" & Lang & ".chm"
    
            If My.Computer.FileSystem.FileExists(actChm) = True Then
                Process.Start(actChm)
            Else
                poswapp.SendMsgToUser(My.Resources.LanguageRes.NoHelp)
            End If
        End If
    
    End Sub

    Public Function CheckValue(ByVal Value As Object) As Boolean
        
        Dim bResult As Boolean = False
        Dim MaxValue As Long = Long.MaxValue
    
        ' AndAlso stops at the first false test, so a non-numeric value is never compared. Only
        ' values strictly between 0 and Long.MaxValue pass, so 0, negative numbers and
        ' Long.MaxValue itself return False.
        If IsNumeric(Value) = True AndAlso Value < MaxValue AndAlso Value > 0 Then bResult = True
    
        Return bResult
        
    End Function

    Public Function TestPeriodControl() As Boolean
        
        Dim Result As Boolean
        Dim strDifferenceDay As Long
        Dim strFirstStartDate As Date = New Date
        Dim strEndPeriod As Long = 30
        Dim strTestDays As Long = 4
        Dim ReadLines As Long
        
        Try
            Dim macDir As String = Environment.SystemDirectory
            Dim licName As String = "velsalioTPM.exdwist"
            Dim licFile As String = macDir & "\" & licName
    
            ' If the file is not found under the system directory path, the same name is looked
            ' for under SysWOW64. If it is missing there as well, Result stays False.
            If My.Computer.FileSystem.FileExists(licFile) = False Then
                macDir = macDir.Replace("System32", "SysWOW64")
                licFile = macDir & "\" & licName
            End If
    
            Try
                If My.Computer.FileSystem.FileExists(licFile) = True Then
                    Dim Content As String = My.Computer.FileSystem.ReadAllText(licFile)
                    If Content = "" Then
                        Result = False
                    Else
                        ' The file holds the first start date as a tick count. If the content is
                        ' empty, strFirstStartDate stays at Date.MinValue, the day difference
                        ' becomes very large, and the result is False.
                        ReadLines = CLng(Content)
                        strFirstStartDate = Date.MinValue.AddTicks(ReadLines)
                    End If
                    strDifferenceDay = DateDiff(DateInterval.Day, strFirstStartDate, Now)
    
                    ' The trial is valid from day 0 through day 30. A negative difference, meaning
                    ' the start date is in the future, fails as well.
                    If strDifferenceDay > strEndPeriod Then
                        Result = False
                    ElseIf strDifferenceDay < 0 Then
                        Result = False
                    ElseIf strDifferenceDay <= strEndPeriod Then
                        Result = True
                    End If
                    ' During the last four days (26 to 30), the remaining days are shown. For
                    ' example, a difference of 27 shows 3. Exit Try then skips the rest of the
                    ' inner block.
                    If strDifferenceDay <= strEndPeriod And strDifferenceDay >= strEndPeriod - strTestDays Then
                        Result = True
                        MsgBox(My.Resources.LanguageRes.TestPeriod_Text1 & CStr(strEndPeriod - strDifferenceDay) & My.Resources.LanguageRes.TestPeriod_Text2)
                        Exit Try
                    End If
                End If
    
            Catch ex As Exception
                ' Errors inside the inner block, such as unreadable content that CLng cannot
                ' convert, are shown to the user. Result keeps whatever value it had before the
                ' error.
                MsgBox(ex.Message)
            End Try
    
        Catch ex As Exception
            MsgBox(My.Resources.LanguageRes.Failure_NoAdministrativeRights)
            Result = False
        End Try
    
        Return Result
    End Function

    Public Function LicenseControl() As Boolean
    
        Dim streamMd5 As String
        Dim res As Boolean
        Dim t As Integer
        Dim num As Integer
        Dim sresult As String = ""
        Dim Sz As String
        Dim SN As String
        Dim strFirstName As String
        Dim strSurname As String
        Dim strCompany As String
    
        With My.Settings
            SN = .SN
            strFirstName = .LicenseForFirstName
            strSurname = .LicenseForSurname
            strCompany = .LicenseForCompany
        End With

        Dim ProgVersion As Short = My.Application.Info.Version.Major
    
        ' An empty serial number is always rejected without hashing anything.
        If SN = "" Then
            res = False
        Else
            'Testen ob SWX Version der SN entspricht
            'Code aus der Zeichenkette berechnen
            Sz = ProgVersion.ToString & strSurname & strFirstName & strCompany
            ' The expected code is the first ten hex characters of the SHA-1 hash of major version
            ' + surname + first name + company. The serial number passes if it contains that code
            ' anywhere.
            streamMd5 = SHA1StringHash(Sz)
            streamMd5 = Left(streamMd5, 10)
            num = 10 - streamMd5.Length
            If num > 0 Then
                For t = 1 To num
                    sresult = streamMd5.Insert(0, 0)
                Next
            Else : sresult = streamMd5
            End If
            'Code testen
            If SN.Contains(sresult) = True Then : res = True : Else : res = False
            End If
        End If
        If res = True Then : Return True : Else : Return False
        End If
    
    End Function

    Public Function SHA1StringHash(ByVal strString As String) As String
        
        Dim Sha1 As System.Security.Cryptography.SHA1CryptoServiceProvider = _
                                                      New System.Security.Cryptography.SHA1CryptoServiceProvider
    
        Dim arrHash() As Byte
        Dim arrText() As Byte
    
        Dim i As Integer
        Dim strHex As String = ""
        Dim strResult As String = ""
    
        ' ASCII encoding turns any non-ASCII character into the same byte, so names that differ
        ' only in such characters produce the same hash.
        arrText = System.Text.Encoding.ASCII.GetBytes(strString)
        arrHash = Sha1.ComputeHash(arrText)
    
        For i = 0 To arrHash.Length - 1
            strHex = Hex(arrHash(i))
    
            ' Hex drops leading zeros, so single digits are padded. For example, byte 10 gives "A"
            ' and then "0A". The result is always 40 uppercase hex characters.
            If (Len(strHex) = 1) Then strHex = "0" & strHex
            strResult &= strHex
        Next
    
        Return strResult
    
    End Function


End Module
