Imports System
Imports System.IO
Imports System.IO.Path
Imports System.Runtime.InteropServices
''' <summary>
''' Plain data holder with four public fields and no behavior; nothing in this file reads or writes
''' it, so callers fill and interpret it themselves.
''' </summary>
Public Class RemoteSessionMessage
    ''' <summary>
    ''' The brackets let the keyword Type be used as a field name; callers refer to it simply as
    ''' Type.
    ''' </summary>
    Public [Type] As String
    Public Message As String
    Public Explanation As String
    Public CallNumber As Integer
End Class

''' <summary>
''' Each property below reads or writes one value through ic, addressed by the integer slot index
''' cached in the matching shared field. Initialize_slotindex must run before any property is used.
''' The native imports are wrapped so that every string crosses to the native side as a BSTR that is
''' freed right after the call.
''' </summary>
Public Class session
    Inherits Any

    ''' <summary>
    ''' The slot indexes are Shared, so one call to Initialize_slotindex on any instance serves
    ''' every instance. Until it runs, each index holds the Integer default 0, and every property
    ''' would pass 0.
    ''' </summary>
    Friend Shared slotindex_systemid As Integer
    Friend Shared slotindex_sessionid As Integer
    Friend Shared slotindex_user As Integer
    Friend Shared slotindex_password As Integer
    Friend Shared slotindex_anonymous As Integer
    Friend Shared slotindex_startscreen As Integer
    Friend Shared slotindex_roles As Integer
    Friend Shared slotindex_language As Integer
    Friend Shared slotindex_dateformat As Integer
    Friend Shared slotindex_decimalseparator As Integer
    Friend Shared slotindex_rootpath As Integer
    Friend Shared slotindex_temppath As Integer
    Friend Shared slotindex_lockpath As Integer
    Friend Shared slotindex_clientipaddress As Integer
    Friend Shared slotindex_clienthostname As Integer
    Friend Shared slotindex_clientusername As Integer
    Friend Shared slotindex_clienturl As Integer
    Friend Shared slotindex_clientuseragent As Integer
    Friend Shared slotindex_clientscreenwidth As Integer
    Friend Shared slotindex_clientscreenheight As Integer
    Friend Shared slotindex_clientinnerwidth As Integer
    Friend Shared slotindex_clientinnerheight As Integer
    Friend Shared slotindex_clientouterwidth As Integer
    Friend Shared slotindex_clientouterheight As Integer
    Friend Shared slotindex_clientdevicewidth As Integer
    Friend Shared slotindex_clientdeviceheight As Integer
    Friend Shared slotindex_clientdevicepixelratio As Integer
    Friend Shared slotindex_servername As Integer
    Friend Shared slotindex_serverpath As Integer
    Friend Shared slotindex_logonlanguage As Integer
    Friend Shared slotindex_logondecimalseparator As Integer
    Friend Shared slotindex_logondateformat As Integer
    Friend Shared slotindex_logonoptions As Integer
    Friend Shared slotindex_screenid As Integer
    Friend Shared slotindex_messageid As Integer
    Friend Shared slotindex_messagetext As Integer
    Friend Shared slotindex_saplanguageint As Integer
    Friend Shared slotindex_saprfcconnect As Integer
    Friend Shared slotindex_sapuserlogon As Integer
    Friend Shared slotindex_sapuser As Integer
    Friend Shared slotindex_sappassword As Integer
    Friend Shared slotindex_sapclient As Integer
    Friend Shared slotindex_inlinedialog As Integer
    Friend Shared slotindex_quickhelp As Integer
    Friend Shared slotindex_remote As Integer
    Friend Shared slotindex_localapplication As Integer
    Friend Shared slotindex_oldpassword As Integer
    Friend Shared slotindex_newpassword1 As Integer
    Friend Shared slotindex_newpassword2 As Integer


    ''' <summary>
    ''' Looks up each slot by its text name once and caches the resulting index, so the property
    ''' accessors can use the index instead of repeating the name lookup. A name misspelled here or
    ''' in the list below only shows up when that property is used. Call it again if the
    ''' name-to-index mapping can change.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_systemid = ic.IndexByName("systemid")
        slotindex_sessionid = ic.IndexByName("sessionid")
        slotindex_user = ic.IndexByName("user")
        slotindex_password = ic.IndexByName("password")
        slotindex_anonymous = ic.IndexByName("anonymous")
        slotindex_language = ic.IndexByName("language")
        slotindex_dateformat = ic.IndexByName("dateformat")
        slotindex_decimalseparator = ic.IndexByName("decimalseparator")
        slotindex_startscreen = ic.IndexByName("startscreen")
        slotindex_roles = ic.IndexByName("roles")
        slotindex_rootpath = ic.IndexByName("rootpath")
        slotindex_temppath = ic.IndexByName("temppath")
        slotindex_lockpath = ic.IndexByName("lockpath")

        ' Values describing the calling client and server. Their properties are read-only here, so
        ' something outside this class must fill these slots.
        slotindex_clientipaddress = ic.IndexByName("clientipaddress")
        slotindex_clienthostname = ic.IndexByName("clienthostname")
        slotindex_clientusername = ic.IndexByName("clientusername")
        slotindex_clienturl = ic.IndexByName("clienturl")
        slotindex_clientuseragent = ic.IndexByName("clientuseragent")
        slotindex_clientscreenwidth = ic.IndexByName("clientscreenwidth")
        slotindex_clientscreenheight = ic.IndexByName("clientscreenheight")
        slotindex_clientinnerwidth = ic.IndexByName("clientinnerwidth")
        slotindex_clientinnerheight = ic.IndexByName("clientinnerheight")
        slotindex_clientouterwidth = ic.IndexByName("clientouterwidth")
        slotindex_clientouterheight = ic.IndexByName("clientouterheight")
        slotindex_clientdevicewidth = ic.IndexByName("clientdevicewidth")
        slotindex_clientdeviceheight = ic.IndexByName("clientdeviceheight")
        slotindex_clientdevicepixelratio = ic.IndexByName("clientdevicepixelratio")
        slotindex_servername = ic.IndexByName("servername")
        slotindex_serverpath = ic.IndexByName("serverpath")

        ' The logon* slots are exposed read-only and are separate from the editable Language,
        ' Dateformat and Decimalseparator slots above.
        slotindex_logonlanguage = ic.IndexByName("logonlanguage")
        slotindex_logondecimalseparator = ic.IndexByName("logondecimalseparator")
        slotindex_logondateformat = ic.IndexByName("logondateformat")
        slotindex_logonoptions = ic.IndexByName("logonoptions")

        slotindex_screenid = ic.IndexByName("screenid")
        slotindex_messageid = ic.IndexByName("messageid")
        slotindex_messagetext = ic.IndexByName("messagetext")

        ' The sap* slots back the SAP-prefixed properties. The password slot among them can be
        ' written but is never returned through its property.
        slotindex_saplanguageint = ic.IndexByName("saplanguageint")
        slotindex_saprfcconnect = ic.IndexByName("saprfcconnect")
        slotindex_sapuserlogon = ic.IndexByName("sapuserlogon")
        slotindex_sapuser = ic.IndexByName("sapuser")
        slotindex_sappassword = ic.IndexByName("sappassword")
        slotindex_sapclient = ic.IndexByName("sapclient")

        slotindex_inlinedialog = ic.IndexByName("inlinedialog")
        slotindex_quickhelp = ic.IndexByName("quickhelp")
        slotindex_remote = ic.IndexByName("remote")
        slotindex_localapplication = ic.IndexByName("localapplication")

        slotindex_oldpassword = ic.IndexByName("oldpassword")
        slotindex_newpassword1 = ic.IndexByName("newpassword1")
        slotindex_newpassword2 = ic.IndexByName("newpassword2")
    End Sub

    ''' <summary>
    ''' Read-only: there is no setter, so SystemID is changed elsewhere. It feeds the hash in
    ''' TemporaryPassword and CheckUserPassword.
    ''' </summary>
    Public ReadOnly Property SystemID As String
        Get
            Return ic.StringByIndex(slotindex_systemid)
        End Get
    End Property

    Public ReadOnly Property SessionID As String
        Get
            Return ic.StringByIndex(slotindex_sessionid)
        End Get
    End Property

    ''' <summary>
    ''' Settable. Changing User after TemporaryPassword has run makes that temporary password fail
    ''' the local check in CheckUserPassword, because the first hash is built from User.
    ''' </summary>
    Public Property User As String
        Get
            Return ic.StringByIndex(slotindex_user)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_user) = value
        End Set
    End Property

    Public Property Password As String
        Get
            Return ic.StringByIndex(slotindex_password)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_password) = value
        End Set
    End Property

    ''' <summary>
    ''' Boolean slots go through BooleanByIndex, and Integer slots through IntegerByIndex. The
    ''' accessor used has to match the type stored under that slot name.
    ''' </summary>
    Public Property Anonymous As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_anonymous)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_anonymous) = value
        End Set
    End Property

    Public Property Startscreen As String
        Get
            Return ic.StringByIndex(slotindex_startscreen)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_startscreen) = value
        End Set
    End Property

    Public Property Language As String
        Get
            Return ic.StringByIndex(slotindex_language)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_language) = value
        End Set
    End Property

    Public Property Dateformat As String
        Get
            Return ic.StringByIndex(slotindex_dateformat)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_dateformat) = value
        End Set
    End Property

    Public Property Decimalseparator As String
        Get
            Return ic.StringByIndex(slotindex_decimalseparator)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_decimalseparator) = value
        End Set
    End Property

    Public Property Roles As String
        Get
            Return ic.StringByIndex(slotindex_roles)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_roles) = value
        End Set
    End Property

    ''' <summary>
    ''' LockPath is also used as a directory path by TemporaryPassword and CheckUserPassword, which
    ''' read its creation time.
    ''' </summary>
    Public ReadOnly Property RootPath As String
        Get
            Return ic.StringByIndex(slotindex_rootpath)
        End Get
    End Property

    Public ReadOnly Property TempPath As String
        Get
            Return ic.StringByIndex(slotindex_temppath)
        End Get
    End Property

    Public ReadOnly Property LockPath As String
        Get
            Return ic.StringByIndex(slotindex_lockpath)
        End Get
    End Property

    Public ReadOnly Property ClientIPAddress As String
        Get
            Return ic.StringByIndex(slotindex_clientipaddress)
        End Get
    End Property

    Public ReadOnly Property ClientHostname As String
        Get
            Return ic.StringByIndex(slotindex_clienthostname)
        End Get
    End Property

    Public ReadOnly Property ClientUsername As String
        Get
            Return ic.StringByIndex(slotindex_clientusername)
        End Get
    End Property

    Public ReadOnly Property ClientUrl As String
        Get
            Return ic.StringByIndex(slotindex_clienturl)
        End Get
    End Property

    Public ReadOnly Property ClientUserAgent As String
        Get
            Return ic.StringByIndex(slotindex_clientuseragent)
        End Get
    End Property

    ''' <summary>
    ''' The client dimensions are exposed as Integer, including the pixel ratio further down, so any
    ''' fractional value is not represented by these properties.
    ''' </summary>
    Public ReadOnly Property ClientScreenWidth As Integer
        Get
            Return ic.IntegerByIndex(slotindex_clientscreenwidth)
        End Get
    End Property

    Public ReadOnly Property ClientScreenHeight As Integer
        Get
            Return ic.IntegerByIndex(slotindex_clientscreenheight)
        End Get
    End Property

    Public ReadOnly Property ClientInnerWidth As Integer
        Get
            Return ic.IntegerByIndex(slotindex_clientinnerwidth)
        End Get
    End Property

    Public ReadOnly Property ClientInnerHeight As Integer
        Get
            Return ic.IntegerByIndex(slotindex_clientinnerheight)
        End Get
    End Property

    Public ReadOnly Property ClientOuterWidth As Integer
        Get
            Return ic.IntegerByIndex(slotindex_clientouterwidth)
        End Get
    End Property

    Public ReadOnly Property ClientOuterHeight As Integer
        Get
            Return ic.IntegerByIndex(slotindex_clientouterheight)
        End Get
    End Property

    Public ReadOnly Property ClientDeviceWidth As Integer
        Get
            Return ic.IntegerByIndex(slotindex_clientdevicewidth)
        End Get
    End Property

    Public ReadOnly Property ClientDeviceHeight As Integer
        Get
            Return ic.IntegerByIndex(slotindex_clientdeviceheight)
        End Get
    End Property

    Public ReadOnly Property ClientDevicePixelRatio As Integer
        Get
            Return ic.IntegerByIndex(slotindex_clientdevicepixelratio)
        End Get
    End Property

    Public ReadOnly Property Servername As String
        Get
            Return ic.StringByIndex(slotindex_servername)
        End Get
    End Property

    Public ReadOnly Property Serverpath As String
        Get
            Return ic.StringByIndex(slotindex_serverpath)
        End Get
    End Property

    ''' <summary>
    ''' The Logon* properties mirror values with the same names as the editable Language,
    ''' Decimalseparator and Dateformat, but there is no setter for any of them.
    ''' </summary>
    Public ReadOnly Property LogonLanguage As String
        Get
            Return ic.StringByIndex(slotindex_logonlanguage)
        End Get
    End Property

    Public ReadOnly Property LogonDecimalseparator As String
        Get
            Return ic.StringByIndex(slotindex_logondecimalseparator)
        End Get
    End Property

    Public ReadOnly Property LogonDateformat As String
        Get
            Return ic.StringByIndex(slotindex_logondateformat)
        End Get
    End Property

    Public ReadOnly Property LogonOptions As String
        Get
            Return ic.StringByIndex(slotindex_logonoptions)
        End Get
    End Property

    ''' <summary>
    ''' The only one of the screen and message slots given a property. The messageid and messagetext
    ''' indexes are cached but not wrapped here.
    ''' </summary>
    Public ReadOnly Property ScreenId As String
        Get
            Return ic.StringByIndex(slotindex_screenid)
        End Get
    End Property

    Public Property SAPLanguageInt As String
        Get
            Return ic.StringByIndex(slotindex_saplanguageint)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_saplanguageint) = value
        End Set
    End Property

    Public Property SAPRfcConnect As String
        Get
            Return ic.StringByIndex(slotindex_saprfcconnect)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_saprfcconnect) = value
        End Set
    End Property

    Public Property SAPUserLogon As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_sapuserlogon)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_sapuserlogon) = value
        End Set
    End Property

    Public Property SAPUser As String
        Get
            Return ic.StringByIndex(slotindex_sapuser)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sapuser) = value
        End Set
    End Property

    ''' <summary>
    ''' Effectively write-only. The getter never touches the slot, so code that needs the stored
    ''' value cannot get it through this property.
    ''' </summary>
    Public Property SAPPassword As String
        Get
            ' Every read returns this fixed text whatever was stored, so comparing it with a real
            ' password never matches.
            Return "SAP password cannnot be read for security reasons"
        End Get
        Set(value As String)
            ' The value is stored in the slot as given. The getter above never returns it.
            ic.StringByIndex(slotindex_sappassword) = value
        End Set
    End Property

    Public Property SAPClient As String
        Get
            Return ic.StringByIndex(slotindex_sapclient)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_sapclient) = value
        End Set
    End Property

    Public Property InlineDialog As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_inlinedialog)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_inlinedialog) = value
        End Set
    End Property

    Public Property QuickHelp As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_quickhelp)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_quickhelp) = value
        End Set
    End Property

    Public Property Remote As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_remote)
        End Get
        Set(value As Boolean)
            ic.BooleanByIndex(slotindex_remote) = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only, unlike Remote, InlineDialog and QuickHelp, which can be set.
    ''' </summary>
    Public ReadOnly Property LocalApplication As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_localapplication)
        End Get
    End Property

    ''' <summary>
    ''' Private accessors for the three password-change slots. No other member in this class calls
    ''' them.
    ''' </summary>
    Private Property oldpassword() As String
        Get
            Return ic.StringByIndex(slotindex_oldpassword)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_oldpassword) = value
        End Set
    End Property

    Private Property newpassword1() As String
        Get
            Return ic.StringByIndex(slotindex_newpassword1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_newpassword1) = value
        End Set
    End Property

    Private Property newpassword2() As String
        Get
            Return ic.StringByIndex(slotindex_newpassword2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_newpassword2) = value
        End Set
    End Property


    ''' <summary>
    ''' Each import passes strings as IntPtr to BSTRs that the wrappers free right after the call
    ''' returns. The native side must therefore copy any string it wants to keep, and CharSet does
    ''' not affect these pointer arguments.
    ''' </summary>
    <DllImport("smaragdwork.exe",
               CharSet:=CharSet.Ansi,
               ExactSpelling:=True,
               SetLastError:=True)>
    Private Shared Function S10logon(ByVal user As IntPtr,
                                     ByVal password As IntPtr) As Boolean
    End Function

    <DllImport("smaragdwork.exe",
               CharSet:=CharSet.Ansi,
               ExactSpelling:=True,
               SetLastError:=True)>
    Private Shared Function S10logoff() As Boolean
    End Function

    <DllImport("smaragdwork.exe",
               CharSet:=CharSet.Ansi,
               ExactSpelling:=True,
               SetLastError:=True)>
    Private Shared Function S10trace(ByVal trace_sql As Boolean,
                                     ByVal trace_application As Boolean,
                                     ByVal trace_user As IntPtr,
                                     ByVal s10systemname As IntPtr) As Boolean
    End Function

    <DllImport("smaragdwork.exe",
               CharSet:=CharSet.Ansi,
               ExactSpelling:=True,
               SetLastError:=True)>
    Private Shared Function S10setuseroption(ByVal id As IntPtr,
                                             ByVal value As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Returns a pointer that UserOption reads as a BSTR.
    ''' </summary>
    <DllImport("smaragdwork.exe",
               CharSet:=CharSet.Ansi,
               ExactSpelling:=True,
               SetLastError:=True)>
    Private Shared Function S10getuseroption(ByVal id As IntPtr) As IntPtr
    End Function

    <DllImport("smaragdwork.exe",
               CharSet:=CharSet.Ansi,
               ExactSpelling:=True,
               SetLastError:=True)>
    Private Shared Function S10setuserpassword(ByVal value As IntPtr) As Boolean
    End Function


    ''' <summary>
    ''' Returns an Integer code rather than a Boolean. CheckUserPassword passes it back unchanged,
    ''' and its own local match also returns 1.
    ''' </summary>
    <DllImport("smaragdwork.exe",
               CharSet:=CharSet.Ansi,
               ExactSpelling:=True,
               SetLastError:=True)>
    Private Shared Function S10checkuserpassword(ByVal value As IntPtr) As Integer
    End Function


    ''' <summary>
    ''' Default indexed property, so session("someid") reads or writes a user option through the
    ''' native functions rather than through ic.
    ''' </summary>
    Default Property UserOption(id As String) As String
        Get
            ' The id string is converted to a BSTR before the call and freed after it.
            Dim pId As IntPtr = Marshal.StringToBSTR(id)
            Dim pValue As IntPtr = S10getuseroption(pId)
            Marshal.FreeBSTR(pId)
            ' The returned pointer is read as a BSTR into a managed string. Only pId is freed in
            ' this getter.
            Return Marshal.PtrToStringBSTR(pValue)
        End Get
        Set(value As String)
            Dim pId As IntPtr = Marshal.StringToBSTR(id)
            Dim pValue As IntPtr = Marshal.StringToBSTR(value)
            ' The Boolean result of the native call is discarded, so a failed write is not
            ' reported to the caller.
            S10setuseroption(pId, pValue)
            Marshal.FreeBSTR(pId)
            Marshal.FreeBSTR(pValue)
        End Set
    End Property

    ''' <summary>
    ''' Marshals the new password as a BSTR, frees it after the native call and returns that call's
    ''' Boolean.
    ''' </summary>
    Public Function SetUserPassword(value As String) As Boolean
        Dim pId As IntPtr = Marshal.StringToBSTR(value)
        Dim res = S10setuserpassword(pId)
        Marshal.FreeBSTR(pId)
        Return res
    End Function

    ''' <summary>
    ''' Accepts either a temporary password produced by TemporaryPassword or a regular password. The
    ''' temporary form is checked locally and returns 1 on a match. Anything else, including an
    ''' expired or non-matching temporary password, goes on to S10checkuserpassword, whose code is
    ''' returned as is.
    ''' </summary>
    Public Function CheckUserPassword(value As String) As Integer
        ' A dot at position 0 or no dot at all skips the local check. For example, ".123" has
        ' IndexOf 0 and goes straight to the native check.
        If value.IndexOf(".") > 0 Then
            Try
                Dim timestampStr As String = value.Substring(0, value.IndexOf("."))
                Dim timestamp As Long = DateTime.Now.ToFileTime
                ' The text before the first dot is the file-time expiry written by
                ' TemporaryPassword. On a parse failure TryParse sets timestamp to 0, replacing
                ' the DateTime.Now default, and file time 0 lies far in the past, so the
                ' comparison below fails.
                Long.TryParse(timestampStr, timestamp)
                ' Accepted only while now is earlier than the expiry. Once the expiry passes, the
                ' value is handed to the native check like any other password.
                If DateTime.Compare(DateTime.Now, DateTime.FromFileTime(timestamp)) < 0 Then
                    ' The creation time of the LockPath directory is mixed into the second hash.
                    ' Recreating that directory changes the expected suffix, and every outstanding
                    ' temporary password stops matching.
                    Dim dirInfo = New DirectoryInfo(Me.LockPath)
                    ' These two hashes must be built exactly as in TemporaryPassword, from the
                    ' same timestampStr text, current User and SystemID. Otherwise the suffix can
                    ' never match.
                    Dim usenamehash As Integer = Math.Abs((Me.User & timestampStr).GetHashCode)
                    Dim systemnamehash As Integer = Math.Abs((Me.SystemID & timestampStr & dirInfo.CreationTime.ToBinary.ToString).GetHashCode)
                    ' Only the suffix is compared. For a value "T.AB", where A and B are the
                    ' decimal hash strings, the check is that it ends with A followed by B.
                    If value.EndsWith(usenamehash.ToString & systemnamehash.ToString) Then
                        Return 1
                    End If
                End If
            Catch ex As Exception

            End Try

        End If
        ' Reached for regular passwords and for temporary ones that failed the local check. The
        ' whole string, including the dot, is passed to the native function.
        Dim pId As IntPtr = Marshal.StringToBSTR(value)
        Dim res = S10checkuserpassword(pId)
        Marshal.FreeBSTR(pId)
        Return res
    End Function


    ''' <summary>
    ''' Builds a string that CheckUserPassword accepts until the given number of minutes has passed:
    ''' the expiry as file-time digits, a dot, then two absolute string hashes written one after the
    ''' other. The hashes tie it to the current User, SystemID and the LockPath directory's creation
    ''' time.
    ''' </summary>
    Public Function TemporaryPassword(Optional minutes As Integer = 60) As String
        ' Out-of-range input is forced to the maximum rather than rejected. For example, -5 or
        ' 50000 both become 43200, which is 30 days, while 0 stays 0 and yields a password that
        ' has already expired.
        If minutes < 0 Or minutes > 43200 Then minutes = 43200
        Dim timestamp As String
        Dim timer As DateTime = DateTime.Now
        timer = timer.AddMinutes(minutes)
        ' The file-time integer is kept as text. CheckUserPassword re-hashes this exact text, so
        ' its formatting has to stay in step there.
        timestamp = timer.ToFileTime.ToString
        ' LockPath must name a directory whose creation time can be read. If it does not exist,
        ' the CreationTime reported for it still differs from the one for the real directory, and
        ' the result will not match later.
        Dim dirInfo = New DirectoryInfo(Me.LockPath)
        ' Math.Abs makes both hashes non-negative, so neither string part carries a minus sign. A
        ' hash equal to Integer.MinValue makes Math.Abs throw, and here that exception reaches the
        ' caller.
        Dim usenamehash As Integer = Math.Abs((Me.User & timestamp).GetHashCode)
        Dim systemnamehash As Integer = Math.Abs((Me.SystemID & timestamp & dirInfo.CreationTime.ToBinary.ToString).GetHashCode)
        ' Because the two hash strings are joined with no separator, CheckUserPassword can only
        ' match them together as one suffix.
        Return timestamp & "." & usenamehash.ToString & systemnamehash.ToString
    End Function

    ''' <summary>
    ''' Both flags default to True, so a bare Trace() asks the native side to trace SQL and
    ''' application activity. It passes the two strings as BSTRs and discards the native result.
    ''' </summary>
    Public Sub Trace(Optional sql As Boolean = True,
                        Optional application As Boolean = True,
                        Optional username As String = "",
                        Optional systemid As String = "")
        Dim pUsername As IntPtr = Marshal.StringToBSTR(username)
        Dim pSystemname As IntPtr = Marshal.StringToBSTR(systemid)
        S10trace(sql, application, pUsername, pSystemname)
        Marshal.FreeBSTR(pUsername)
        Marshal.FreeBSTR(pSystemname)
    End Sub

    ''' <summary>
    ''' The native Boolean result is ignored, so the caller cannot tell whether logoff succeeded.
    ''' </summary>
    Public Sub Logoff()
        S10logoff()
    End Sub

    ''' <summary>
    ''' Marshals user and password as BSTRs, calls S10logon and frees both strings before returning.
    ''' The session's User and Password slots are not changed here.
    ''' </summary>
    Public Function Logon(user As String, password As String) As Boolean
        Dim pUser As IntPtr = Marshal.StringToBSTR(user)
        Dim pPassword As IntPtr = Marshal.StringToBSTR(password)
        ' The Boolean result is stored in an Integer: True becomes -1 and False becomes 0. The
        ' Return converts it back to the same Boolean.
        Dim res As Integer = S10logon(pUser, pPassword)
        Marshal.FreeBSTR(pUser)
        Marshal.FreeBSTR(pPassword)
        Return res
    End Function

End Class
