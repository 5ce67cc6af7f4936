Imports System.Runtime.InteropServices
''' <summary>
''' Base of every business class. ic is the SmaragdObject that ties this object to its host
''' record. The host sets it through S10oncreate (Factory.m_oncreate) right after netcreate. An
''' object made with New in .NET code gets its host record the first time ic is read: the record
''' is created through S10create for S10classname (or, when unset, the type name), and the
''' factory hands this object back instead of creating a second one.
''' </summary>
Public Class Any
    ''' <summary>
    ''' The one Any made with New that is waiting to be tied to the record S10create is making; read
    ''' by Factory.netcreate on the same thread.
    ''' </summary>
    <ThreadStatic> Friend Shared adopting As Any
    ''' <summary>
    ''' True while Factory.netcreate runs a constructor: such an object gets its ic from the host,
    ''' never a record of its own.
    ''' </summary>
    <ThreadStatic> Friend Shared hostcreating As Boolean

    Friend myic As SmaragdObject
    Friend myS10classname As String
    Private hostmade As Boolean

    ''' <summary>
    ''' The session of the host, set once per factory through setmys10session.
    ''' </summary>
    Public Shared UserSession As session

    ''' <summary>
    ''' Any.New runs before the field initializers of the business class, so only the object that
    ''' netcreate makes takes the flag; objects its initializers make with New are .NET-made.
    ''' </summary>
    Public Sub New()
        hostmade = hostcreating
        hostcreating = False
    End Sub

    Public Property S10classname As String
        Get
            Return myS10classname
        End Get
        Set(value As String)
            myS10classname = value
        End Set
    End Property

    Public ReadOnly Property ic As SmaragdObject
        Get
            If myic Is Nothing AndAlso Not hostmade Then
                Dim name As String = myS10classname
                If name = "" Then name = Me.GetType().Name
                Dim prev As Any = adopting
                adopting = Me
                Try
                    Dim bstr As IntPtr = Marshal.StringToBSTR(name)
                    Dim tp As IntPtr = S10create(bstr)
                    Marshal.FreeBSTR(bstr)
                    ' The factory of a class without .NET code does not adopt: tie the record here.
                    If myic Is Nothing AndAlso tp <> IntPtr.Zero Then
                        Dim x As SmaragdObject = CType(Marshal.GetObjectForIUnknown(tp), SmaragdObject)
                        If x.Handle <> IntPtr.Zero Then
                            x.S10Netobject = Me
                            myic = x
                        End If
                    End If
                Finally
                    adopting = prev
                End Try
            End If
            Return myic
        End Get
    End Property

    ''' <summary>
    ''' The method Factory.m_oncreate names: the host ties the new object to its wrapper.
    ''' </summary>
    Friend Sub S10oncreate(myic As SmaragdObject)
        Me.myic = myic
    End Sub

    Public Sub setmys10session(s As session)
        UserSession = s
    End Sub

    ''' <summary>
    ''' Slot values by slot name, converted by slot type on writes.
    ''' </summary>
    Public ReadOnly Property ByName As ValueByName
        Get
            Dim v As New ValueByName
            v.Record = ic
            Return v
        End Get
    End Property

    Private Declare Function S10create Lib "smaragdwork.exe" (name As IntPtr) As IntPtr
End Class
