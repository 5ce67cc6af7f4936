''' <summary>
''' Host entry points for folders. A folder is named by its owner's host handle (rds) and the
''' attribute number of the folder slot (attrno). Strings are BSTRs; items go out as the host
''' handle of their object and come back as the IUnknown of their SmaragdObject.
''' </summary>
Friend Module FolderNatives
    ''' <summary>
    ''' Every entry takes the owner's host handle first and the folder slot's attribute number
    ''' second. The module keeps no folder state between calls, so both must name the same folder on
    ''' each call.
    ''' </summary>
    Friend Declare Function S10folder_size Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer) As Integer
    Friend Declare Function S10folder_selectedindex Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer) As Integer
    ''' <summary>
    ''' The IntPtr result is a BSTR. Slot.BstrToString shows how this code reads one: IntPtr.Zero as
    ''' "", otherwise Marshal.PtrToStringBSTR.
    ''' </summary>
    Friend Declare Function S10folder_selectedattribute Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer) As IntPtr
    ''' <summary>
    ''' statement is a BSTR pointer that the caller builds with Marshal.StringToBSTR and frees with
    ''' Marshal.FreeBSTR after the call, as Slot and Any do for their string arguments.
    ''' </summary>
    Friend Declare Function S10folder_db_select Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer, statement As IntPtr) As Integer
    Friend Declare Function S10folder_db_selectappend Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer, statement As IntPtr) As Integer
    Friend Declare Function S10folder_db_insert Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer) As Integer
    Friend Declare Function S10folder_db_delete Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer) As Integer
    ''' <summary>
    ''' inserted_rows and updated_rows are ByRef, so the host writes both counts into the caller's
    ''' variables in addition to the Integer it returns.
    ''' </summary>
    Friend Declare Function S10folder_db_update Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer, ByRef inserted_rows As Integer, ByRef updated_rows As Integer) As Integer
    Friend Declare Function S10folder_sort Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer, options As IntPtr) As Integer
    Friend Declare Function S10folder_appendnewitem Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer) As IntPtr
    Friend Declare Function S10folder_insertnewitem Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer, index As Integer) As IntPtr
    Friend Declare Function S10folder_getreferences Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer, objrds As IntPtr) As Integer
    Friend Declare Function S10folder_system Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer, systemname As IntPtr, operation As Integer) As Integer
    Friend Declare Function S10folder_getitem Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer, index As Integer) As IntPtr
    ''' <summary>
    ''' setitem takes the item as an IUnknown pointer (punk), while appenditem and insertitem take
    ''' it as a host handle (objrds). The two kinds of pointer are not interchangeable.
    ''' </summary>
    Friend Declare Function S10folder_setitem Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer, index As Integer, punk As IntPtr) As Integer
    Friend Declare Function S10folder_appenditem Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer, objrds As IntPtr) As Integer
    Friend Declare Function S10folder_clear Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer) As Integer
    Friend Declare Function S10folder_insertitem Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer, index As Integer, objrds As IntPtr) As Integer
    Friend Declare Function S10folder_removeitem Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer, index As Integer) As Integer
    ''' <summary>
    ''' deferred is a .NET Boolean, which Declare marshals as a 4-byte Win32 BOOL, not as the 0/1
    ''' Integer that Slot passes for its flags.
    ''' </summary>
    Friend Declare Function S10folder_rfc_db_select Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer, statement As IntPtr, maxrows As Integer, deferred As Boolean, id As IntPtr) As Integer
    Friend Declare Function S10folder_rfc_db_selectappend Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer, statement As IntPtr, maxrows As Integer, deferred As Boolean, id As IntPtr) As Integer
    Friend Declare Function S10folder_rfc_db_read Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer) As Integer
    Friend Declare Function S10folder_classrep Lib "smaragdwork.exe" (rds As IntPtr, attrno As Integer) As IntPtr
End Module
