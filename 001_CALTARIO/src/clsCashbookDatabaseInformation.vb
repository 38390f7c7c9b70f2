''' <summary>
''' Maps small integer selectors to cashbook settings through three fixed Select Case tables, and
''' keeps no state of its own. GetsTheDatabaseNameCashbook turns a button number into a file name
''' read from InitialValues.IniMDB_InitialValues. GetsTheDatabaseIdCashbook records a code for a
''' subject number in the shared Module1.SARASoftName. ScreenIDAcquisitionOfRemarks returns a screen
''' number for a subject. All three accept 1 through 20, and the first two also accept 99. Only the
''' second changes anything outside itself, so the order in which these are called matters only
''' where Module1.SARASoftName is later read.
''' </summary>
Public Class clsCashbookDatabaseInformation

    ''' <summary>
    ''' Returns the configured file name for BtnID by looking up a fixed key and calling ToString on
    ''' the result; for example, 3 reads the KeiriBFileName entry. A BtnID that is not listed, such
    ''' as 0 or 21, matches no case, so the implicit return value stays Nothing.
    ''' </summary>
    Public Shared Function GetsTheDatabaseNameCashbook(ByVal BtnID As Integer) As String

        Select Case BtnID
            Case 1
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriFileName").ToString()
            Case 2
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriAFileName").ToString()
            Case 3
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriBFileName").ToString()
            Case 4
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriCFileName").ToString()
            Case 5
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriDFileName").ToString()
            Case 6
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriEFileName").ToString()
            Case 7
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriFFileName").ToString()
            Case 8
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriGFileName").ToString()
            Case 9
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriHFileName").ToString()
            Case 10
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriIFileName").ToString()
            Case 11
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriJFileName").ToString()
            Case 12
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriKFileName").ToString()
            Case 13
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriLFileName").ToString()
            Case 14
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriMFileName").ToString()
            Case 15
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriNFileName").ToString()
            Case 16
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriOFileName").ToString()
            Case 17
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriPFileName").ToString()
            Case 18
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriQFileName").ToString()
            Case 19
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriRileName").ToString()
            Case 20
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("KeiriSFileName").ToString()
            ' 99 is the only selector outside 1 to 20, and it reads SaraFileName rather than a
            ' Keiri key.
            Case 99
                GetsTheDatabaseNameCashbook = InitialValues.IniMDB_InitialValues("SaraFileName").ToString()
        End Select

    End Function

    ''' <summary>
    ''' Puts the code for SubjectID into Module1.SARASoftName and never assigns the String return
    ''' value, so the result has to be read from that shared field after the call. A SubjectID that
    ''' is not listed leaves the field unchanged.
    ''' </summary>
    Public Shared Function GetsTheDatabaseIdCashbook(ByVal SubjectID As Integer) As String

        ' The codes are not contiguous: 1 to 3 map to themselves, 4 to 10 map to 8 to 14, and 11
        ' to 20 map to 16 to 25, so 4 to 7 and 15 are never produced. For example, subject 11
        ' gives 16.
        Select Case SubjectID
            Case 1
                Module1.SARASoftName = 1
            Case 2
                Module1.SARASoftName = 2
            Case 3
                Module1.SARASoftName = 3
            Case 4
                Module1.SARASoftName = 8
            Case 5
                Module1.SARASoftName = 9
            Case 6
                Module1.SARASoftName = 10
            Case 7
                Module1.SARASoftName = 11
            Case 8
                Module1.SARASoftName = 12
            Case 9
                Module1.SARASoftName = 13
            Case 10
                Module1.SARASoftName = 14
            Case 11
                Module1.SARASoftName = 16
            Case 12
                Module1.SARASoftName = 17
            Case 13
                Module1.SARASoftName = 18
            Case 14
                Module1.SARASoftName = 19
            Case 15
                Module1.SARASoftName = 20
            Case 16
                Module1.SARASoftName = 21
            Case 17
                Module1.SARASoftName = 22
            Case 18
                Module1.SARASoftName = 23
            Case 19
                Module1.SARASoftName = 24
            Case 20
                Module1.SARASoftName = 25
            ' Selector 99 stores 0, the only code below 1.
            Case 99
                Module1.SARASoftName = 0
        End Select

    End Function

    ''' <summary>
    ''' Returns a screen number for SubjectID: 1 to 3 give 4 to 6, and 4 to 20 give SubjectID plus
    ''' 12, so 7 gives 19. Values that are not listed, including 99, match no case and return the
    ''' Integer default of 0.
    ''' </summary>
    Public Shared Function ScreenIDAcquisitionOfRemarks(ByVal SubjectID As Integer) As Integer

        Select Case SubjectID
            Case 1
                ScreenIDAcquisitionOfRemarks = 4
            Case 2
                ScreenIDAcquisitionOfRemarks = 5
            Case 3
                ScreenIDAcquisitionOfRemarks = 6
            Case 4
                ScreenIDAcquisitionOfRemarks = 16
            Case 5
                ScreenIDAcquisitionOfRemarks = 17
            Case 6
                ScreenIDAcquisitionOfRemarks = 18
            Case 7
                ScreenIDAcquisitionOfRemarks = 19
            Case 8
                ScreenIDAcquisitionOfRemarks = 20
            Case 9
                ScreenIDAcquisitionOfRemarks = 21
            Case 10
                ScreenIDAcquisitionOfRemarks = 22
            Case 11
                ScreenIDAcquisitionOfRemarks = 23
            Case 12
                ScreenIDAcquisitionOfRemarks = 24
            Case 13
                ScreenIDAcquisitionOfRemarks = 25
            Case 14
                ScreenIDAcquisitionOfRemarks = 26
            Case 15
                ScreenIDAcquisitionOfRemarks = 27
            Case 16
                ScreenIDAcquisitionOfRemarks = 28
            Case 17
                ScreenIDAcquisitionOfRemarks = 29
            Case 18
                ScreenIDAcquisitionOfRemarks = 30
            Case 19
                ScreenIDAcquisitionOfRemarks = 31
            Case 20
                ScreenIDAcquisitionOfRemarks = 32
        End Select

    End Function

End Class
