Imports System.IO
Imports System.Text
Imports System.Reflection
Imports Rebex

Partial Module CvO

#Region " Rbx Datei "


#Region "Update Lizens-File Update Updatecounter etc...."
    ''' <summary>
    ''' Recomputes the trial counters from DayOfFirstUse and sets CvO_Rbx_WriteUpdate, which
    ''' CvO_Rbx_WriteUpdateKeys reads to decide whether to rewrite the license file. It returns
    ''' False when the stored machine name or MAC value does not match this computer, or when the
    ''' clock check fails, and True otherwise. An exception is logged and also gives False, the
    ''' Boolean default. The flag is set before the machine checks, so a False result can still
    ''' leave WriteUpdate True.
    ''' </summary>
    Public Function CvO_Rbx_Update_Keys() As Boolean

        Try

            '"Function wird immer am Start/Ende der Anwendung aufgerufen. sollte sich das Datum geändert haben, wird dies beim Ende geändert
            CvO_Rbx_CurrentTime = Today

            ' DateDiff counts the day boundaries crossed. For example, first use on day 1 and
            ' today on day 11 gives 10, and the same day gives 0. CurrentTime is today at midnight
            ' at this point.
            Dim _cvO_Rbx_Now As Integer = DateDiff(DateInterval.Day, CvO_Rbx_DayOfFirstUse, CvO_Rbx_CurrentTime)

            ' Installing a new license always forces a rewrite. Otherwise a rewrite is flagged
            ' here only when the stored day count differs from the recomputed one.
            If CvO_Rbx_InstallNewLicense = False Then
                If CvO_Rbx_DaysOfUse = _cvO_Rbx_Now Then
                    CvO_Rbx_WriteUpdate = False
                Else
                    ' Once the new count is stored, a second call on the same day finds both
                    ' values equal and leaves the flag False here, though later steps can still
                    ' set it.
                    CvO_Rbx_DaysOfUse = _cvO_Rbx_Now
                    CvO_Rbx_WriteUpdate = True
                End If
            Else
                CvO_Rbx_WriteUpdate = True
            End If

            ' Both identity checks compare the values loaded into the properties with the live
            ' machine. A mismatch returns before DaysOfTest is recomputed.
            If CvO_Rbx_MachineName <> Environment.MachineName Then
                Return False
            End If
            If CvO_Rbx_Machinemmac <> CvO_GetMac() Then
                Return False

            End If

            '4)	Wenn die Computerzeit zurück geht, also kleiner ist, gehe von einem Update aus und lasse erneut starten
            If CvO_Rbx_CurrentTime >= Date.Now Then
                ' CurrentTime still holds Today, which is midnight, from the top of the method. So
                ' this returns False only when Date.Now is not later than today's midnight.
                Return False
            End If
            'Setze die aktuelle Zeit als LizensCurrerntime fuer die naechste Ueberpruefung
            CvO_Rbx_CurrentTime = Date.Now
            '5)	In allen bisherigen Fällen wurde hoch gezählt, und demnach ist immer ein Update vorhanden.
            If CvO_Rbx_DayOfFirstUse >= CvO_Rbx_CurrentTime Then
                ' CurrentTime now holds the current clock, so a first-use date at or after this
                ' moment also forces a rewrite.
                CvO_Rbx_WriteUpdate = True
            End If
            ' Remaining trial days are 30 minus the days since first use. For example, 10 days
            ' gives 20 and 35 days gives -5, because nothing clamps the value at zero.
            ' CvO_Check_Licens compares this value with 25 and 35.
            CvO_Rbx_DaysOfTest = 30 - _cvO_Rbx_Now

            '6)	Ueberpruefe ob der Updatetag schon aktualisert wurde falls ja, setze das Update Binäre auf True und berechne die DaysOfTest Lizens neu
            If _cvO_Rbx_Now <> 0 Then
                ' Any day count other than zero forces a rewrite, so from the second calendar day
                ' on, WriteUpdate ends True on every call that gets this far.
                CvO_Rbx_WriteUpdate = True
            End If
            ' True means both identity checks and the clock check passed, and DaysOfTest now holds
            ' the recomputed value.
            Return True
        Catch ex As Exception
            ' The error is logged and the function returns the default False.
            CvO_ErrorLog(ex)

        End Try

    End Function
#End Region

    ''' <summary>
    ''' Boolscher wert, welcher entscheided, ob das Add-In durch eine neue Installation neu installiert wird
    ''' </summary>
    Friend Property CvO_Rbx_InstallNewLicense() As Boolean
        Get
            Return _cvO_Rbx_InstallNewLicense
        End Get
        Set(ByVal value As Boolean)
            _cvO_Rbx_InstallNewLicense = value
        End Set
    End Property

    ''' <summary>
    ''' Schreibt das Rbx File im Install Modus. Im Upgrade Fall wird das File neu geschrieben, weil die neue Installation über dsa Original 
    ''' geschrieben wird
    ''' </summary>
    Public Function CvO_Rbx_WriteUpdateKeys() As Boolean
        ' Rewrites the encrypted file in the Liztmp folder from the current property values, but
        ' only when WriteUpdate is True, as set by CvO_Rbx_Update_Keys. No Return statement is
        ' reached, so callers always get the Boolean default False.
        Try
            'Add-In  Folder im LocalApp Data Folder
            Dim _cvO_Rbx_LizensFilePathofAppProgData As String = CvO_AppPath("Liztmp") & "\CvO_License.xts"
            If CvO_Rbx_WriteUpdate = True Then
                If File.Exists(_cvO_Rbx_LizensFilePathofAppProgData) Then
                    ' The old file must be deleted first because the stream below opens with
                    ' OpenOrCreate and seeks to the end. If the old file stayed, the new record
                    ' would be appended after its content.
                    Kill(_cvO_Rbx_LizensFilePathofAppProgData)
                End If
                'XTS-Schlüssel setzen und Datei schreiben
                Dim _cvO_Rbx_xtsstream As FileStream = File.Open(_cvO_Rbx_LizensFilePathofAppProgData, FileMode.OpenOrCreate)
                ' Rebex.Security.XtsStream encrypts everything written through it with the key
                ' from GetLicKey(). Every writer in this module uses that same key, and the file
                ' can only be read back with it.
                Dim _cvO_Rbx_filestream As New Rebex.Security.XtsStream(_cvO_Rbx_xtsstream, GetLicKey())
                ' The file was just created, so its end is offset 0 and the record starts at the
                ' beginning.
                _cvO_Rbx_filestream.Seek(0, SeekOrigin.End)
                ' Each property is written as one "Label: value" line in UTF-8. The labels and
                ' their order match the other writers in this module and should stay in step with
                ' them.
                Dim _cvO_Rbx_sw As New StreamWriter(_cvO_Rbx_filestream, System.Text.Encoding.UTF8)

                _cvO_Rbx_sw.WriteLine("Chartvizer Office Lizens System v1.0")
                _cvO_Rbx_sw.WriteLine("Machine name: {0}", CvO_Rbx_MachineName)
                _cvO_Rbx_sw.WriteLine("Machine Mac: {0}", CvO_Rbx_Machinemmac)
                _cvO_Rbx_sw.WriteLine("Current time is: {0}", CvO_Rbx_CurrentTime)
                _cvO_Rbx_sw.WriteLine("DayOfFirstUse: {0}", CvO_Rbx_DayOfFirstUse)
                _cvO_Rbx_sw.WriteLine("DaysOfUse: {0}", CvO_Rbx_DaysOfUse)
                _cvO_Rbx_sw.WriteLine("DaysOfTest: {0}", CvO_Rbx_DaysOfTest)
                _cvO_Rbx_sw.WriteLine("LizensKey: {0}", CvO_Rbx_LizensKey)
                _cvO_Rbx_sw.WriteLine("LizensInstallDate: {0}", CvO_Rbx_LizensInstallDate)
                _cvO_Rbx_sw.WriteLine("LizensTyp: {0}", CvO_Rbx_LizensTyp)
                _cvO_Rbx_sw.WriteLine("LizensDayOfUse: {0}", CvO_Rbx_LizensDayOfUse)
                _cvO_Rbx_sw.WriteLine("Modul1: {0}", CvO_Rbx_Modul1)
                _cvO_Rbx_sw.WriteLine("Modul2: {0}", CvO_Rbx_Modul2)
                _cvO_Rbx_sw.WriteLine("Modul3: {0}", CvO_Rbx_Modul3)
                _cvO_Rbx_sw.WriteLine("Modul4: {0}", CvO_Rbx_Modul4)
                _cvO_Rbx_sw.WriteLine("Modul5: {0}", CvO_Rbx_Modul5)
                _cvO_Rbx_sw.WriteLine("Modul6: {0}", CvO_Rbx_Modul6)
                _cvO_Rbx_sw.WriteLine("Modul7: {0}", CvO_Rbx_Modul7)
                _cvO_Rbx_sw.WriteLine("Modul8: {0}", CvO_Rbx_Modul8)
                _cvO_Rbx_sw.WriteLine("Modul9: {0}", CvO_Rbx_Modul9)
                _cvO_Rbx_sw.WriteLine("Modul10: {0}", CvO_Rbx_Modul10)
                ' The writer is flushed and closed before the XTS stream and the FileStream
                ' beneath it. This order lets buffered text pass through the encryption layer
                ' before the file handle is released.
                _cvO_Rbx_sw.flush()
                _cvO_Rbx_sw.close()
                _cvO_Rbx_filestream.Close()
                _cvO_Rbx_filestream.Dispose()
                _cvO_Rbx_xtsstream.close()
            End If


        Catch ex As Exception
            CvO_ErrorLog(ex)

        End Try
    End Function

#Region "Rbx File Update Returnerwert True, wenn das schreiben des Rbx von Liztemp nach CvO_Folder erfolgreich war  "
    ''' <summary>
    ''' Makes sure the install-folder copy of the license file exists next to the Liztmp copy. If
    ''' both exist, it returns the length comparison. If only the Liztmp copy exists, it writes a
    ''' new install-folder file through the same encrypted-stream steps and then compares. If the
    ''' Liztmp copy is missing, it creates that file and falls through with the default False, which
    ''' is also the result after a logged exception.
    ''' </summary>
    Public Function CvO_Write_Rbx_File() As Boolean

        '4)	Überspiele die Lizens Rbx in die Homefolder
        Dim _cvO_Rbx_LizensFilePathofAppProgData As String = CvO_AppPath("Liztmp") & "\CvO_License.xts"
        Dim _cvO_Rbx_Licensfilepath As String = CvO_AppPath("InstallFolder") & "\CvO_License.xts"

        Try
            '5)	Schreibe die Daten der Rbx aus dem ProgramData in die Rbx im CvOfolder
            If File.Exists(_cvO_Rbx_LizensFilePathofAppProgData) Then
                If File.Exists(_cvO_Rbx_Licensfilepath) Then
                    ' CvO_Rbx_Compare looks only at file length, so two copies of the same size
                    ' count as matching.
                    If CvO_Rbx_Compare(_cvO_Rbx_LizensFilePathofAppProgData, _cvO_Rbx_Licensfilepath) = True Then
                        Return True

                    Else
                        Return False
                    End If
                Else
                    ' This branch runs only when the file does not exist, so OpenOrCreate creates
                    ' it and the seek to the end leaves writing at offset 0.
                    Dim fs2 As FileStream = File.Open(_cvO_Rbx_Licensfilepath, FileMode.OpenOrCreate)
                    Dim cryptStream As New Rebex.Security.XtsStream(fs2, GetLicKey())
                    cryptStream.Seek(0, SeekOrigin.End)
                    Dim sw2 As New StreamWriter(cryptStream, System.Text.Encoding.UTF8)
                    sw2.WriteLine("Chartvizer Office Lizens System v1.0")
                    sw2.WriteLine("Machine name: {0}", CvO_Rbx_MachineName)
                    sw2.WriteLine("Machine Mac: {0}", CvO_Rbx_Machinemmac)
                    sw2.WriteLine("Current time is: {0}", CvO_Rbx_CurrentTime)
                    sw2.WriteLine("DayOfFirstUse: {0}", CvO_Rbx_DayOfFirstUse)
                    sw2.WriteLine("DaysOfUse:", CvO_Rbx_DaysOfUse)
                    sw2.WriteLine("DaysOfTest:", "30")
                    sw2.WriteLine("LizensKey:", CvO_Rbx_LizensKey)
                    sw2.WriteLine("LizensInstallDate:", CvO_Rbx_LizensInstallDate)
                    sw2.WriteLine("LizensTyp:", CvO_Rbx_LizensTyp)
                    sw2.WriteLine("LizensDayOfUse:", CvO_Rbx_LizensDayOfUse)
                    sw2.WriteLine("Modul1: {0}", CvO_Rbx_Modul1)
                    sw2.WriteLine("Modul2: {0}", CvO_Rbx_Modul2)
                    sw2.WriteLine("Modul3: {0}", CvO_Rbx_Modul3)
                    sw2.WriteLine("Modul4: {0}", CvO_Rbx_Modul4)
                    sw2.WriteLine("Modul5: {0}", CvO_Rbx_Modul5)
                    sw2.WriteLine("Modul6: {0}", CvO_Rbx_Modul6)
                    sw2.WriteLine("Modul7: {0}", CvO_Rbx_Modul7)
                    sw2.WriteLine("Modul8: {0}", CvO_Rbx_Modul8)
                    sw2.WriteLine("Modul9: {0}", CvO_Rbx_Modul9)
                    sw2.WriteLine("Modul10: {0}", CvO_Rbx_Modul10)
                    sw2.Flush()
                    sw2.Close()
                    cryptStream.Close()
                    fs2.Close()

                    ' The new file is compared with the Liztmp copy right after it is written. If
                    ' field texts of different lengths make the sizes differ, this returns False.
                    If CvO_Rbx_Compare(_cvO_Rbx_LizensFilePathofAppProgData, _cvO_Rbx_Licensfilepath) = True Then
                        Return True

                    Else
                        Return False
                    End If
                End If
            Else
                ' No Liztmp copy exists yet, so one is created here. This path has no Return and
                ' ends with the default False.
                Dim fs As FileStream = File.Open(_cvO_Rbx_LizensFilePathofAppProgData, FileMode.OpenOrCreate)
                Dim cryptStream As New Rebex.Security.XtsStream(fs, GetLicKey())
                cryptStream.Seek(0, SeekOrigin.End)
                Dim sw As New StreamWriter(cryptStream, System.Text.Encoding.UTF8)
                sw.WriteLine("Chartvizer Office Lizens System v1.0")
                sw.WriteLine("Machine name: {0}", CvO_Rbx_MachineName)
                sw.WriteLine("Machine Mac: {0}", CvO_Rbx_Machinemmac)
                sw.WriteLine("Current time is: {0}", CvO_Rbx_CurrentTime)
                sw.WriteLine("DayOfFirstUse: {0}", CvO_Rbx_DayOfFirstUse)
                sw.WriteLine("DaysOfUse:", CvO_Rbx_DaysOfUse)
                sw.WriteLine("DaysOfTest:", "30")
                sw.WriteLine("LizensKey:", CvO_Rbx_LizensKey)
                sw.WriteLine("LizensInstallDate:", CvO_Rbx_LizensInstallDate)
                sw.WriteLine("LizensTyp:", CvO_Rbx_LizensTyp)
                sw.WriteLine("LizensDayOfUse:", CvO_Rbx_LizensDayOfUse)

                sw.WriteLine("Modul1: {0}", CvO_Rbx_Modul1)
                sw.WriteLine("Modul2: {0}", CvO_Rbx_Modul2)
                sw.WriteLine("Modul3: {0}", CvO_Rbx_Modul3)
                sw.WriteLine("Modul4: {0}", CvO_Rbx_Modul4)
                sw.WriteLine("Modul5: {0}", CvO_Rbx_Modul5)
                sw.WriteLine("Modul6: {0}", CvO_Rbx_Modul6)
                sw.WriteLine("Modul7: {0}", CvO_Rbx_Modul7)
                sw.WriteLine("Modul8: {0}", CvO_Rbx_Modul8)
                sw.WriteLine("Modul9: {0}", CvO_Rbx_Modul9)
                sw.WriteLine("Modul10: {0}", CvO_Rbx_Modul10)
                sw.Flush()
                sw.Close()
                sw.Dispose()
                cryptStream.Close()
                cryptStream.Dispose()
                fs.Close()
                fs.Dispose()
                _cvO_Rbx_LizensFilePathofAppProgData = Nothing
                _cvO_Rbx_Licensfilepath = Nothing
            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)

        End Try
    End Function
#End Region

    ''' <summary>
    ''' LizensFunktionen -Anfang -
    ''' Der DateTime - Stamp müsste in jedem Fall so nicht funktionieren, da es die Möglichkeit gibt,
    ''' eine Anwendung in Japan aus zu führen.
    ''' - Ende -
    ''' </summary>
    Friend Property CvO_Rbx_CurrentTime() As DateTime
        Get
            Return _cvO_Rbx_CurrentTime
        End Get
        Set(ByVal value As DateTime)
            _cvO_Rbx_CurrentTime = value
        End Set
    End Property

    ''' <summary>
    ''' Written into the file and compared with Environment.MachineName by CvO_Rbx_Update_Keys.
    ''' </summary>
    Friend Property CvO_Rbx_MachineName() As String
        Get
            Return _cvO_Rbx_MachineName
        End Get
        Set(ByVal value As String)
            _cvO_Rbx_MachineName = value
        End Set
    End Property

    ''' <summary>
    ''' The base date for the day count. CvO_Rbx_Update_Keys measures the days from it to today.
    ''' </summary>
    Friend Property CvO_Rbx_DayOfFirstUse() As DateTime
        Get
            Return _cvO_Rbx_DayOfFirstUse
        End Get
        Set(ByVal value As DateTime)
            _cvO_Rbx_DayOfFirstUse = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the last computed day count. CvO_Rbx_Update_Keys compares it with the fresh count to
    ''' decide whether a rewrite is needed.
    ''' </summary>
    Friend Property CvO_Rbx_DaysOfUse() As Integer
        Get
            Return _cvO_Rbx_DaysOfUse
        End Get
        Set(ByVal value As Integer)
            _cvO_Rbx_DaysOfUse = value
        End Set
    End Property

    ''' <summary>
    ''' Set to 30 minus the days since first use. The value can be negative, and CvO_Check_Licens
    ''' tests it against 25 and 35.
    ''' </summary>
    Friend Property CvO_Rbx_DaysOfTest() As Integer
        Get
            Return _cvO_Rbx_DaysOfTest
        End Get
        Set(ByVal value As Integer)
            _cvO_Rbx_DaysOfTest = value
        End Set
    End Property
    Friend Property CvO_Rbx_LizensKey() As String
        Get
            Return _cvO_Rbx_LizensKey
        End Get
        Set(ByVal value As String)
            _cvO_Rbx_LizensKey = value
        End Set

    End Property
    ''' <summary>
    ''' Set to today by CvO_InstallLicenseLocal and passed to CvO_WebCheck_Licens together with the
    ''' key.
    ''' </summary>
    Private Property CvO_Rbx_LizensInstallDate() As DateTime
        Get
            Return _cvO_Rbx_LizensInstallDate

        End Get
        Set(ByVal value As DateTime)
            _cvO_Rbx_LizensInstallDate = value

        End Set
    End Property
    ''' <summary>
    ''' The exact value "Test" selects the trial paths in CvO_Check_Rbx_File and CvO_Check_Licens.
    ''' Any other value is checked online.
    ''' </summary>
    Friend Property CvO_Rbx_LizensTyp() As String
        Get
            Return _cvO_Rbx_LizensTyp
        End Get
        Set(ByVal value As String)
            _cvO_Rbx_LizensTyp = value
        End Set
    End Property
    Private Property CvO_Rbx_LizensDayOfUse() As Integer
        Get
            Return _cvO_Rbx_LizensDayOfUse
        End Get
        Set(ByVal value As Integer)
            _cvO_Rbx_LizensDayOfUse = value
        End Set
    End Property


#Region "Lizenz Module Properties Functions"

    ''' <summary>
    ''' Each ModulN flag is written to the file as its own "ModulN: value" line. The default records
    ''' write "0" for all ten.
    ''' </summary>
    Friend Property CvO_Rbx_Modul1() As Boolean
        Get
            Return _cvO_Rbx_Modul1
        End Get
        Set(ByVal value As Boolean)
            _cvO_Rbx_Modul1 = value
        End Set
    End Property
    Private Property CvO_Rbx_Modul2() As Boolean
        Get
            Return _cvO_Rbx_Modul2
        End Get
        Set(ByVal value As Boolean)
            _cvO_Rbx_Modul2 = value
        End Set
    End Property
    Private Property CvO_Rbx_Modul3() As Boolean
        Get
            Return _cvO_Rbx_Modul3
        End Get
        Set(ByVal value As Boolean)
            _cvO_Rbx_Modul3 = value
        End Set
    End Property
    Private Property CvO_Rbx_Modul4() As Boolean
        Get
            Return _cvO_Rbx_Modul4
        End Get
        Set(ByVal value As Boolean)
            _cvO_Rbx_Modul4 = value
        End Set
    End Property
    Private Property CvO_Rbx_Modul5() As Boolean
        Get
            Return _cvO_Rbx_Modul5
        End Get
        Set(ByVal value As Boolean)
            _cvO_Rbx_Modul5 = value
        End Set
    End Property
    Private Property CvO_Rbx_Modul6() As Boolean
        Get
            Return _cvO_Rbx_Modul6
        End Get
        Set(ByVal value As Boolean)
            _cvO_Rbx_Modul6 = value
        End Set
    End Property
    Private Property CvO_Rbx_Modul7() As Boolean
        Get
            Return _cvO_Rbx_Modul7
        End Get
        Set(ByVal value As Boolean)
            _cvO_Rbx_Modul7 = value
        End Set
    End Property
    Private Property CvO_Rbx_Modul8() As Boolean
        Get
            Return _cvO_Rbx_Modul8
        End Get
        Set(ByVal value As Boolean)
            _cvO_Rbx_Modul8 = value
        End Set
    End Property
    Private Property CvO_Rbx_Modul9() As Boolean
        Get
            Return _cvO_Rbx_Modul9
        End Get
        Set(ByVal value As Boolean)
            _cvO_Rbx_Modul9 = value
        End Set
    End Property
    Private Property CvO_Rbx_Modul10() As Boolean
        Get
            Return _cvO_Rbx_Modul10
        End Get
        Set(ByVal value As Boolean)
            _cvO_Rbx_Modul10 = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Compared with CvO_GetMac() by CvO_Rbx_Update_Keys. A mismatch makes that function return
    ''' False.
    ''' </summary>
    Friend Property CvO_Rbx_Machinemmac() As String
        Get
            Return _cvO_Rbx_Machinemmac
        End Get
        Set(ByVal value As String)
            _cvO_Rbx_Machinemmac = value
        End Set
    End Property
#Region "Convert Time Stamp Unix Zeit  "

    ''' <summary>
    ''' Converts Unix seconds into a DateTime counted from the Unix epoch, with Kind Unspecified.
    ''' For example, 86400 gives one day after the epoch and 90 gives 00:01:30 on the epoch day. A
    ''' value outside the DateTime range throws, is logged, and the function returns the default
    ''' DateTime.
    ''' </summary>
    Public Function CvO_ConvertTimestamp(ByVal timestamp As Double) As DateTime
        Try

            CvO_ConvertTimestamp = New DateTime(1970, 1, 1, 0, 0, 0).AddSeconds(timestamp)


        Catch ex As Exception
            CvO_ErrorLog(ex)

        End Try

    End Function

#End Region

#End Region


#Region "Schauen ob die Rbx File in den verschiedenen Ordtnern bereits vorhanden ist. Am Anfang der Anwendung wird immer "
    ' - geschaut, ob bereits die Gültinkeitsdauer abgelaufen ist,
    ' - ob die Lizens installiert ist, und keine Angaben in den Daten verändert wurden
    Public Function CvO_Check_Rbx_File() As Boolean
        ' Runs at startup. It returns True at once when FirstRun is set and both license copies
        ' have the same length. Otherwise, if the Liztmp copy exists, it reads it, accepts Test
        ' licenses directly, and checks other types online. If that check fails, it compares with
        ' the install-folder copy or creates that copy. If the Liztmp copy is missing, it writes a
        ' default Test record there and then handles the install-folder copy the same way.
        Try
            ' Static locals are initialized only on the first call. Later calls reuse these paths
            ' even if CvO_AppPath would return something else by then.
            Static _cvO_Rbx_FilePathofAppProgData As String = CvO_AppPath("Liztmp") & "\CvO_License.xts"

            Static _cvO_Rbx_Licensfilepath As String = CvO_AppPath("InstallFolder") & "\CvO_License.xts"

            ' A missing file makes CvO_Rbx_Compare log an exception and return False. On a first
            ' run this shortcut therefore fails, and the code below creates the files.
            If My.Settings.CvOFirstRun = True AndAlso CvO_Rbx_Compare(_cvO_Rbx_FilePathofAppProgData, _cvO_Rbx_Licensfilepath) Then
                Return True

            Else
                If File.Exists(_cvO_Rbx_FilePathofAppProgData) Then

                    '2)	Wenn die Lizens File existiert und die Settings auf True stehen

                    If My.Settings.CvOFirstRun = False Then
                        ' Sets the flag so the shortcut above can apply on later starts.
                        My.Settings.CvOFirstRun = True

                    End If

                    ' Runs before the license type is tested below.
                    CvO_Read_Rbx_File()


                    ' Only the exact string "Test" skips the online check. Any other type goes to
                    ' CvO_WebCheck_Licens with the install date and key, and a failed check falls
                    ' through to the install-folder handling.
                    If CvO_Rbx_LizensTyp <> "Test" Then
                        If CvO_WebCheck_Licens(CvO_Rbx_LizensInstallDate, CvO_Rbx_LizensKey) Then
                            Return True

                        End If
                    Else
                        Return True
                    End If
                    '3)	Oder Überspiele die Lizens Rbx in die Homefolder
                    If File.Exists(_cvO_Rbx_Licensfilepath) Then
                        If CvO_Rbx_Compare(_cvO_Rbx_FilePathofAppProgData, _cvO_Rbx_Licensfilepath) Then
                            ' The result of the web check is not used here. The length match alone
                            ' decides the True result.
                            CvO_WebCheck_Licens(CvO_Rbx_LizensInstallDate, CvO_Rbx_LizensKey)

                            Return True

                        Else
                            Return False
                        End If
                    Else
                        ''Wenn die Rbx nicht existiert in beiden Pfaden, gehe von Neuinstallation aus
                        Dim fs2 As FileStream = File.Open(_cvO_Rbx_Licensfilepath, FileMode.OpenOrCreate)
                        Dim cryptStream As New Rebex.Security.XtsStream(fs2, GetLicKey())
                        cryptStream.Seek(0, SeekOrigin.End)

                        Dim sw2 As New StreamWriter(cryptStream, System.Text.Encoding.UTF8)
                        sw2.WriteLine("Chartvizer Office Lizens System v1.0")
                        sw2.WriteLine("Machine name: {0}", Environment.MachineName)
                        sw2.WriteLine("Machine Mac: {0}", CvO_GetMac())
                        sw2.WriteLine("Current time is: {0}", DateTime.Now)
                        sw2.WriteLine("DayOfFirstUse: {0}", DateTime.Today)
                        sw2.WriteLine("DaysOfUse: {0}", "0")
                        sw2.WriteLine("DaysOfTest: {0}", "30")
                        sw2.WriteLine("LizensKey: {0}", "0")
                        sw2.WriteLine("LizensInstallDate: {0}", "0")
                        sw2.WriteLine("LizensTyp: {0}", "Test")
                        sw2.WriteLine("LizensDayOfUse: {0}", "0")

                        sw2.WriteLine("Modul1: {0}", "0")
                        sw2.WriteLine("Modul2: {0}", "0")
                        sw2.WriteLine("Modul3: {0}", "0")
                        sw2.WriteLine("Modul4: {0}", "0")
                        sw2.WriteLine("Modul5: {0}", "0")
                        sw2.WriteLine("Modul6: {0}", "0")
                        sw2.WriteLine("Modul7: {0}", "0")
                        sw2.WriteLine("Modul8: {0}", "0")
                        sw2.WriteLine("Modul9: {0}", "0")
                        sw2.WriteLine("Modul10: {0}", "0")
                        sw2.Flush()
                        sw2.Close()
                        cryptStream.Close()
                        cryptStream.Dispose()
                        fs2.Close()
                        fs2.Dispose()
                        ' The Liztmp copy may hold other values than this new default record, so
                        ' the result depends only on whether the two encrypted files have the same
                        ' length.
                        If CvO_Rbx_Compare(_cvO_Rbx_FilePathofAppProgData, _cvO_Rbx_Licensfilepath) Then
                            Return True

                        Else
                            Return False

                        End If
                    End If


                Else
                    ' No Liztmp copy exists, so the same default Test record is written there
                    ' first.
                    Dim fs As FileStream = File.Open(_cvO_Rbx_FilePathofAppProgData, FileMode.OpenOrCreate)
                    Dim cryptStream As New Rebex.Security.XtsStream(fs, GetLicKey())
                    cryptStream.Seek(0, SeekOrigin.End)
                    Dim sw As New StreamWriter(cryptStream, System.Text.Encoding.UTF8)

                    sw.WriteLine("Chartvizer Office Lizens System v1.0")
                    sw.WriteLine("Machine name: {0}", Environment.MachineName)
                    sw.WriteLine("Machine Mac: {0}", CvO_GetMac())
                    sw.WriteLine("Current time is: {0}", DateTime.Now)
                    sw.WriteLine("DayOfFirstUse: {0}", DateTime.Today)
                    sw.WriteLine("DaysOfUse: {0}", "0")
                    sw.WriteLine("DaysOfTest: {0}", "30")
                    sw.WriteLine("LizensKey: {0}", "0")
                    sw.WriteLine("LizensInstallDate: {0}", "0")
                    sw.WriteLine("LizensTyp: {0}", "Test")
                    sw.WriteLine("LizensDayOfUse: {0}", "0")

                    sw.WriteLine("Modul1: {0}", "0")
                    sw.WriteLine("Modul2: {0}", "0")
                    sw.WriteLine("Modul3: {0}", "0")
                    sw.WriteLine("Modul4: {0}", "0")
                    sw.WriteLine("Modul5: {0}", "0")
                    sw.WriteLine("Modul6: {0}", "0")
                    sw.WriteLine("Modul7: {0}", "0")
                    sw.WriteLine("Modul8: {0}", "0")
                    sw.WriteLine("Modul9: {0}", "0")
                    sw.WriteLine("Modul10: {0}", "0")

                    ' From this point on, FirstRun is True even if the remaining steps throw.
                    My.Settings.CvOFirstRun = True
                    sw.Flush()
                    sw.Close()
                    cryptStream.Close()
                    cryptStream.Dispose()
                    fs.Close()
                    fs.Dispose()
                    ''Jetzt weiter wie im Fall 9!!!
                    If File.Exists(_cvO_Rbx_Licensfilepath) Then
                        If CvO_Rbx_Compare(_cvO_Rbx_FilePathofAppProgData, _cvO_Rbx_Licensfilepath) Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        ''Wenn die Rbx nicht existiert in beiden Pfaden, gehe von Neuinstallation aus
                        fs = File.Open(_cvO_Rbx_Licensfilepath, FileMode.OpenOrCreate)
                        cryptStream = New Rebex.Security.XtsStream(fs, GetLicKey())
                        cryptStream.Seek(0, SeekOrigin.End)

                        Dim sw2 As New StreamWriter(cryptStream, System.Text.Encoding.UTF8)
                        sw2.WriteLine("Chartvizer Office Lizens System v1.0")
                        sw2.WriteLine("Machine name: {0}", Environment.MachineName)
                        sw2.WriteLine("Machine Mac: {0}", CvO_GetMac())
                        sw2.WriteLine("Current time is: {0}", DateTime.Now)
                        sw2.WriteLine("DayOfFirstUse: {0}", DateTime.Today)
                        sw2.WriteLine("DaysOfUse: {0}", "0")
                        sw2.WriteLine("DaysOfTest: {0}", "30")
                        sw2.WriteLine("LizensKey: {0}", "0")
                        sw2.WriteLine("LizensInstallDate: {0}", "0")
                        sw2.WriteLine("LizensTyp: {0}", "Test")
                        sw2.WriteLine("LizensDayOfUse: {0}", "0")

                        sw2.WriteLine("Modul1: {0}", "0")
                        sw2.WriteLine("Modul2: {0}", "0")
                        sw2.WriteLine("Modul3: {0}", "0")
                        sw2.WriteLine("Modul4: {0}", "0")
                        sw2.WriteLine("Modul5: {0}", "0")
                        sw2.WriteLine("Modul6: {0}", "0")
                        sw2.WriteLine("Modul7: {0}", "0")
                        sw2.WriteLine("Modul8: {0}", "0")
                        sw2.WriteLine("Modul9: {0}", "0")
                        sw2.WriteLine("Modul10: {0}", "0")
                        sw2.Flush()
                        sw2.Close()
                        cryptStream.Close()
                        cryptStream.Dispose()
                        fs.Close()
                        fs.Dispose()

                        ' If the lengths differ, the Liztmp file is read and the license is
                        ' checked online. If CvO_Read_Rbx_File returns False, the code falls
                        ' through to the final Return False.
                        If CvO_Rbx_Compare(_cvO_Rbx_FilePathofAppProgData, _cvO_Rbx_Licensfilepath) Then
                            Return True

                        ElseIf CvO_Read_Rbx_File() Then
                            If CvO_WebCheck_Licens(CvO_Rbx_LizensInstallDate, CvO_Rbx_LizensKey) Then
                                Return True
                            Else
                                Return False
                            End If
                        End If
                    End If
                End If

            End If
            ' Reached only when the last comparison fails and CvO_Read_Rbx_File returns False.
            ' Every other path returns earlier.
            Return False

        Catch ex As Exception
            ' Exceptions are logged and the function returns the default False.
            CvO_ErrorLog(ex)

        End Try
    End Function
#End Region

    ''' <summary>
    ''' Opens both files read-only and compares only their lengths. The content is never read. For
    ''' example, 2048 and 2048 bytes give True, while 2048 and 2064 give False. A missing or locked
    ''' file throws, the exception is logged, and the function returns the default False.
    ''' </summary>
    Public Function CvO_Rbx_Compare(ByVal fileA As String, ByVal fileB As String) As Boolean
        ' Create two FileStream objects.
        Try

            Dim fs1, fs2 As FileStream
            fs1 = New FileStream(fileA, FileMode.Open, FileAccess.Read)
            fs2 = New FileStream(fileB, FileMode.Open, FileAccess.Read)
            ' Both streams are closed before the early return so that neither file stays open.
            If fs1.Length <> fs2.Length Then
                fs1.Close()
                fs2.Close()
                Return False
            End If
            fs1.Close()
            fs2.Close()
            fs1.Dispose()
            fs2.Dispose()
            fileA = Nothing
            fileB = Nothing
            Return True
        Catch ex As Exception
            CvO_ErrorLog(ex)

        End Try
    End Function


#Region "Dateien auf optische Lizens - Angaben prüfen - Addin Start Lizenz Infromationen abgleich"
    ''' <summary>
    ''' For Test licenses with DaysOfTest below 25, which by the 30-day formula means more than five
    ''' days after first use, it shows a warning. Outside a debugger it then disposes the add-in's
    ''' task-pane manager and ribbon tab and offers license entry. For example, 24 remaining days
    ''' takes that path, while 25 shows only the About box. Every other case shows the About box,
    ''' and the function returns the default False.
    ''' </summary>
    Public Function CvO_Check_Licens() As Boolean
        Try
            ' optische Lizens Anzeigen
            Dim _cvO_Aboutwin As New AboutBox1

            ' Only the exact value "Test" enters the trial handling. Any other license type goes
            ' straight to the About box.
            If CvO_Rbx_LizensTyp = "Test" Then

                If CvO_Rbx_LizensTyp = "Test" And CvO_Rbx_DaysOfTest < 25 Then


                    MessageBox.Show(My.Resources.CvO_Strings.ReminderTechPreviewEnd & vbCrLf & vbCrLf &
                                    My.Resources.CvO_Strings.ReminderTechPreviewNewVersion,
                                    "Chartvizer Office Testversion",
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation,
                                    MessageBoxDefaultButton.Button1, MessageBoxOptions.ServiceNotification)


                    ' When a debugger is attached, the add-in UI is left in place and the About
                    ' box is shown instead.
                    If Not System.Diagnostics.Debugger.IsAttached Then
                        ' Inside this branch LizensTyp is already "Test" and DaysOfTest is below
                        ' 25, so this test always passes.
                        If CvO_Rbx_LizensTyp = "Test" And CvO_Rbx_DaysOfTest < 35 Then
                            With AddinModule.CurrentInstance
                                ' Both components are disposed before the question is asked, so
                                ' they are gone whichever answer the user picks.
                                .AdxExcelTaskPanesManager1.Dispose()
                                .AdxRibbonTab1.Dispose()
                                'Jetzt fragen, ob eine Lizens eingegeben werden soll

                                Select Case MessageBox.Show(My.Resources.CvO_Strings.ReminderForFullVersion & vbCrLf & vbCrLf &
                                                  My.Resources.CvO_Strings.AskForFullVersion, My.Resources.CvO_Strings.ReminderTestVersion, MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                                    Case Windows.Forms.DialogResult.Yes
                                        ' Yes opens the license entry form with Show, so this
                                        ' method continues without waiting for the form to close.
                                        Dim CvO_Test_LizensEnter As New CvO_LizensCheck
                                        CvO_Test_LizensEnter.Show()
                                    Case Windows.Forms.DialogResult.No
                                        ''''Ins Office Addin  weiterleiten..

                                End Select
                            End With
                        Else
                            _cvO_Aboutwin.Show()
                        End If
                    Else

                        _cvO_Aboutwin.Show()
                    End If
                Else
                    ' Trial days 0 to 5: the About box shows the days left.
                    _cvO_Aboutwin.Show()
                End If
            Else
                _cvO_Aboutwin.Show()
            End If

        Catch ex As Exception
            CvO_ErrorLog(ex)

        End Try
    End Function
#End Region


#Region "Bei Excel 2010 - Datei Open Test, ob der Importmodus aktiv war, dann auf False stellen und "
    ''' <summary>
    ''' After startup, clears SaveOnSourceCheck on the chart pane and switches ImportMode off. If
    ''' the task pane instance is not a ChartPane, TryCast yields Nothing, the member access throws,
    ''' and the error is logged. Declared without a return type, the function returns Object and
    ''' gives Nothing.
    ''' </summary>
    Public Function CvO_StartAddinFinish()
        Try

            With (TryCast(AddinModule.CurrentInstance.AdxExcelTaskPanesCollectionItem1.TaskPaneInstance, ChartPane))
                .SaveOnSourceCheck = False
                If .ImportMode = True Then
                    .ImportMode = False
                End If
            End With
        Catch ex As Exception
            CvO_ErrorLog(ex)

        End Try

    End Function

#End Region

#Region "Installation der Lizenz ohne Internet"
    ''' <summary>
    ''' Stores the key, the type extracted by CvO_ExtractLicenseTyp, and today's install date. It
    ''' then runs CvO_Rbx_Update_Keys before CvO_Rbx_WriteUpdateKeys, an order that matters because
    ''' the first call sets the WriteUpdate flag the second one reads. The result of
    ''' CvO_Rbx_Update_Keys is not checked, so a machine mismatch does not stop the write once the
    ''' flag is set. The function returns the default False.
    ''' </summary>
    Public Function CvO_InstallLicenseLocal(ByVal UserName As String, ByVal CvOKey As String, ByVal InstallDate As DateTime) As Boolean

        Try
            CvO_Rbx_LizensKey = CvOKey
            'Versions Code vervollständigen, für weitere Lizens Prüfmeldungen. Dies Sicht komplizierter aus als es ist.
            Dim LizensKeyType As String = CvO_ExtractLicenseTyp(CvOKey)
            ' The stored install date is always today's date.
            CvO_Rbx_LizensInstallDate = Today

            'Update Datumswert setzen.
            CvO_Rbx_LizensTyp = "Full"
            ' LizensTyp ends as whatever CvO_ExtractLicenseTyp returned. If that is exactly
            ' "Test", CvO_Check_Rbx_File later skips the online check.
            CvO_Rbx_LizensTyp = LizensKeyType
            'Rbx lizens Datei aktualisieren
            CvO_Rbx_Update_Keys()
            ' Writes the file only if WriteUpdate is True. When InstallNewLicense is True,
            ' CvO_Rbx_Update_Keys sets the flag to True before any of its early returns.
            CvO_Rbx_WriteUpdateKeys()

        Catch ex As Exception
            CvO_ErrorLog(ex)

        End Try

    End Function
#End Region

End Module
