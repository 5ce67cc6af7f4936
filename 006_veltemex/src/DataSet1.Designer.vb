Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSet1"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    Private tableReport As ReportDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Report")) Is Nothing) Then
                MyBase.Tables.Add(New ReportDataTable(ds.Tables("Report")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Report() As ReportDataTable
        Get
            Return Me.tableReport
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSet1 = CType(MyBase.Clone,DataSet1)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Report")) Is Nothing) Then
                MyBase.Tables.Add(New ReportDataTable(ds.Tables("Report")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableReport = CType(MyBase.Tables("Report"),ReportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableReport) Is Nothing) Then
                Me.tableReport.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DataSet1"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSet1.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableReport = New ReportDataTable()
        MyBase.Tables.Add(Me.tableReport)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeReport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DataSet1 = New DataSet1()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    Public Delegate Sub ReportRowChangeEventHandler(ByVal sender As Object, ByVal e As ReportRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class ReportDataTable
        Inherits Global.System.Data.TypedTableBase(Of ReportRow)
        
        Private _columnmydebitor_KUNNR As Global.System.Data.DataColumn
        
        Private _columnmydebitor_debitor_html As Global.System.Data.DataColumn
        
        Private _columnmydebitor_ABCC As Global.System.Data.DataColumn
        
        Private _columnmydebitor_BRAN As Global.System.Data.DataColumn
        
        Private _columnmydebitor_external_PARTNEREMPLOYEEID As Global.System.Data.DataColumn
        
        Private _columnmydebitor_external_FIRSTNAME As Global.System.Data.DataColumn
        
        Private _columnmydebitor_external_LASTNAME As Global.System.Data.DataColumn
        
        Private _columnmyreport_faktura_LJ_BU As Global.System.Data.DataColumn
        
        Private _columnmyreport_faktura_VJ_BU As Global.System.Data.DataColumn
        
        Private _columnmyreport_AUB_A_BU As Global.System.Data.DataColumn
        
        Private _columnmyreport_ANB_A As Global.System.Data.DataColumn
        
        Private _columnmyreport_faktura_LJ_NF As Global.System.Data.DataColumn
        
        Private _columnmyreport_AUB_A_NU As Global.System.Data.DataColumn
        
        Private _columnmyreport_faktura_LJ_DB1EPVB As Global.System.Data.DataColumn
        
        Private _columnmyreport_faktura_VJ_DB1EPVB As Global.System.Data.DataColumn
        
        Private _columnmyreport_AUB_A_DB1EPVB As Global.System.Data.DataColumn
        
        Private _columnmyreport_faktura_LJ_DB1EPVA As Global.System.Data.DataColumn
        
        Private _columnmyreport_faktura_VJ_DB1EPVA As Global.System.Data.DataColumn
        
        Private _columnmyreport_AUB_A_DB1EPVA As Global.System.Data.DataColumn
        
        Private _columnmyreport_myfordlul_FZZ As Global.System.Data.DataColumn
        
        Private _columnmyreport_myfordlul_NFP As Global.System.Data.DataColumn
        
        Private _columnmyreport_myfordlul_AF As Global.System.Data.DataColumn
        
        Private _columnmyreport_myfordlul_KL As Global.System.Data.DataColumn
        
        Private _columnmyreport_myfordlul_ZB As Global.System.Data.DataColumn
        
        Private _columnmyreport_myfordlul_MS As Global.System.Data.DataColumn
        
        Private _columnmyreport_myfordlul_MS_text As Global.System.Data.DataColumn
        
        Private _columnmyreport_myfordlul_AS As Global.System.Data.DataColumn
        
        Private _columnmyreport_myfordlul_AS_text As Global.System.Data.DataColumn
        
        Private _columnmyreport_myfordlul_LS As Global.System.Data.DataColumn
        
        Private _columnmyreport_myfordlul_LS_text As Global.System.Data.DataColumn
        
        Private _columnmyreport_myfordlul_FS As Global.System.Data.DataColumn
        
        Private _columnmyreport_myfordlul_FS_text As Global.System.Data.DataColumn
        
        Private _columnmyreport_faktura_VJ_NF As Global.System.Data.DataColumn
        
        Private _columnmyreport_AUB_A_NF As Global.System.Data.DataColumn
        
        Private _columnmyreport_faktura_LJ_NU As Global.System.Data.DataColumn
        
        Private _columnmyreport_faktura_VJ_NU As Global.System.Data.DataColumn
        
        Private _columnmydebitor_contact1_FIRSTNAME As Global.System.Data.DataColumn
        
        Private _columnmydebitor_contact1_LASTNAME As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Report"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _mydebitor_KUNNRColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmydebitor_KUNNR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _mydebitor_debitor_htmlColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmydebitor_debitor_html
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _mydebitor_ABCCColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmydebitor_ABCC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _mydebitor_BRANColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmydebitor_BRAN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _mydebitor_external_PARTNEREMPLOYEEIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmydebitor_external_PARTNEREMPLOYEEID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _mydebitor_external_FIRSTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmydebitor_external_FIRSTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _mydebitor_external_LASTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmydebitor_external_LASTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_faktura_LJ_BUColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_faktura_LJ_BU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_faktura_VJ_BUColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_faktura_VJ_BU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_AUB_A_BUColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_AUB_A_BU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_ANB_AColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_ANB_A
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_faktura_LJ_NFColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_faktura_LJ_NF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_AUB_A_NUColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_AUB_A_NU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_faktura_LJ_DB1EPVBColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_faktura_LJ_DB1EPVB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_faktura_VJ_DB1EPVBColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_faktura_VJ_DB1EPVB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_AUB_A_DB1EPVBColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_AUB_A_DB1EPVB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_faktura_LJ_DB1EPVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_faktura_LJ_DB1EPVA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_faktura_VJ_DB1EPVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_faktura_VJ_DB1EPVA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_AUB_A_DB1EPVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_AUB_A_DB1EPVA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_myfordlul_FZZColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_myfordlul_FZZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_myfordlul_NFPColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_myfordlul_NFP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_myfordlul_AFColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_myfordlul_AF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_myfordlul_KLColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_myfordlul_KL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_myfordlul_ZBColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_myfordlul_ZB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_myfordlul_MSColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_myfordlul_MS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_myfordlul_MS_textColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_myfordlul_MS_text
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_myfordlul_ASColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_myfordlul_AS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_myfordlul_AS_textColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_myfordlul_AS_text
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_myfordlul_LSColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_myfordlul_LS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_myfordlul_LS_textColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_myfordlul_LS_text
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_myfordlul_FSColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_myfordlul_FS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_myfordlul_FS_textColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_myfordlul_FS_text
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_faktura_VJ_NFColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_faktura_VJ_NF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_AUB_A_NFColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_AUB_A_NF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_faktura_LJ_NUColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_faktura_LJ_NU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _myreport_faktura_VJ_NUColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmyreport_faktura_VJ_NU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _mydebitor_contact1_FIRSTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmydebitor_contact1_FIRSTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _mydebitor_contact1_LASTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnmydebitor_contact1_LASTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ReportRow
            Get
                Return CType(Me.Rows(index),ReportRow)
            End Get
        End Property
        
        Public Event ReportRowChanging As ReportRowChangeEventHandler
        
        Public Event ReportRowChanged As ReportRowChangeEventHandler
        
        Public Event ReportRowDeleting As ReportRowChangeEventHandler
        
        Public Event ReportRowDeleted As ReportRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddReportRow(ByVal row As ReportRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddReportRow( _
                    ByVal _mydebitor_KUNNR As String,  _
                    ByVal _mydebitor_debitor_html As String,  _
                    ByVal _mydebitor_ABCC As String,  _
                    ByVal _mydebitor_BRAN As String,  _
                    ByVal _mydebitor_external_PARTNEREMPLOYEEID As String,  _
                    ByVal _mydebitor_external_FIRSTNAME As String,  _
                    ByVal _mydebitor_external_LASTNAME As String,  _
                    ByVal _myreport_faktura_LJ_BU As Decimal,  _
                    ByVal _myreport_faktura_VJ_BU As Decimal,  _
                    ByVal _myreport_AUB_A_BU As Decimal,  _
                    ByVal _myreport_ANB_A As Decimal,  _
                    ByVal _myreport_faktura_LJ_NF As Decimal,  _
                    ByVal _myreport_AUB_A_NU As Decimal,  _
                    ByVal _myreport_faktura_LJ_DB1EPVB As Decimal,  _
                    ByVal _myreport_faktura_VJ_DB1EPVB As Decimal,  _
                    ByVal _myreport_AUB_A_DB1EPVB As Decimal,  _
                    ByVal _myreport_faktura_LJ_DB1EPVA As Decimal,  _
                    ByVal _myreport_faktura_VJ_DB1EPVA As Decimal,  _
                    ByVal _myreport_AUB_A_DB1EPVA As Decimal,  _
                    ByVal _myreport_myfordlul_FZZ As Decimal,  _
                    ByVal _myreport_myfordlul_NFP As Decimal,  _
                    ByVal _myreport_myfordlul_AF As Decimal,  _
                    ByVal _myreport_myfordlul_KL As Decimal,  _
                    ByVal _myreport_myfordlul_ZB As String,  _
                    ByVal _myreport_myfordlul_MS As String,  _
                    ByVal _myreport_myfordlul_MS_text As String,  _
                    ByVal _myreport_myfordlul_AS As String,  _
                    ByVal _myreport_myfordlul_AS_text As String,  _
                    ByVal _myreport_myfordlul_LS As String,  _
                    ByVal _myreport_myfordlul_LS_text As String,  _
                    ByVal _myreport_myfordlul_FS As String,  _
                    ByVal _myreport_myfordlul_FS_text As String,  _
                    ByVal _myreport_faktura_VJ_NF As Decimal,  _
                    ByVal _myreport_AUB_A_NF As Decimal,  _
                    ByVal _myreport_faktura_LJ_NU As Decimal,  _
                    ByVal _myreport_faktura_VJ_NU As Decimal,  _
                    ByVal _mydebitor_contact1_FIRSTNAME As String,  _
                    ByVal _mydebitor_contact1_LASTNAME As String) As ReportRow
            Dim rowReportRow As ReportRow = CType(Me.NewRow,ReportRow)
            Dim columnValuesArray() As Object = New Object() {_mydebitor_KUNNR, _mydebitor_debitor_html, _mydebitor_ABCC, _mydebitor_BRAN, _mydebitor_external_PARTNEREMPLOYEEID, _mydebitor_external_FIRSTNAME, _mydebitor_external_LASTNAME, _myreport_faktura_LJ_BU, _myreport_faktura_VJ_BU, _myreport_AUB_A_BU, _myreport_ANB_A, _myreport_faktura_LJ_NF, _myreport_AUB_A_NU, _myreport_faktura_LJ_DB1EPVB, _myreport_faktura_VJ_DB1EPVB, _myreport_AUB_A_DB1EPVB, _myreport_faktura_LJ_DB1EPVA, _myreport_faktura_VJ_DB1EPVA, _myreport_AUB_A_DB1EPVA, _myreport_myfordlul_FZZ, _myreport_myfordlul_NFP, _myreport_myfordlul_AF, _myreport_myfordlul_KL, _myreport_myfordlul_ZB, _myreport_myfordlul_MS, _myreport_myfordlul_MS_text, _myreport_myfordlul_AS, _myreport_myfordlul_AS_text, _myreport_myfordlul_LS, _myreport_myfordlul_LS_text, _myreport_myfordlul_FS, _myreport_myfordlul_FS_text, _myreport_faktura_VJ_NF, _myreport_AUB_A_NF, _myreport_faktura_LJ_NU, _myreport_faktura_VJ_NU, _mydebitor_contact1_FIRSTNAME, _mydebitor_contact1_LASTNAME}
            rowReportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowReportRow)
            Return rowReportRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ReportDataTable = CType(MyBase.Clone,ReportDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ReportDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me._columnmydebitor_KUNNR = MyBase.Columns("mydebitor.KUNNR")
            Me._columnmydebitor_debitor_html = MyBase.Columns("mydebitor.debitor_html")
            Me._columnmydebitor_ABCC = MyBase.Columns("mydebitor.ABCC")
            Me._columnmydebitor_BRAN = MyBase.Columns("mydebitor.BRAN")
            Me._columnmydebitor_external_PARTNEREMPLOYEEID = MyBase.Columns("mydebitor.external.PARTNEREMPLOYEEID")
            Me._columnmydebitor_external_FIRSTNAME = MyBase.Columns("mydebitor.external.FIRSTNAME")
            Me._columnmydebitor_external_LASTNAME = MyBase.Columns("mydebitor.external.LASTNAME")
            Me._columnmyreport_faktura_LJ_BU = MyBase.Columns("myreport.faktura_LJ.BU")
            Me._columnmyreport_faktura_VJ_BU = MyBase.Columns("myreport.faktura_VJ.BU")
            Me._columnmyreport_AUB_A_BU = MyBase.Columns("myreport.AUB_A.BU")
            Me._columnmyreport_ANB_A = MyBase.Columns("myreport.ANB_A")
            Me._columnmyreport_faktura_LJ_NF = MyBase.Columns("myreport.faktura_LJ.NF")
            Me._columnmyreport_AUB_A_NU = MyBase.Columns("myreport.AUB_A.NU")
            Me._columnmyreport_faktura_LJ_DB1EPVB = MyBase.Columns("myreport.faktura_LJ.DB1EPVB")
            Me._columnmyreport_faktura_VJ_DB1EPVB = MyBase.Columns("myreport.faktura_VJ.DB1EPVB")
            Me._columnmyreport_AUB_A_DB1EPVB = MyBase.Columns("myreport.AUB_A.DB1EPVB")
            Me._columnmyreport_faktura_LJ_DB1EPVA = MyBase.Columns("myreport.faktura_LJ.DB1EPVA")
            Me._columnmyreport_faktura_VJ_DB1EPVA = MyBase.Columns("myreport.faktura_VJ.DB1EPVA")
            Me._columnmyreport_AUB_A_DB1EPVA = MyBase.Columns("myreport.AUB_A.DB1EPVA")
            Me._columnmyreport_myfordlul_FZZ = MyBase.Columns("myreport.myfordlul.FZZ")
            Me._columnmyreport_myfordlul_NFP = MyBase.Columns("myreport.myfordlul.NFP")
            Me._columnmyreport_myfordlul_AF = MyBase.Columns("myreport.myfordlul.AF")
            Me._columnmyreport_myfordlul_KL = MyBase.Columns("myreport.myfordlul.KL")
            Me._columnmyreport_myfordlul_ZB = MyBase.Columns("myreport.myfordlul.ZB")
            Me._columnmyreport_myfordlul_MS = MyBase.Columns("myreport.myfordlul.MS")
            Me._columnmyreport_myfordlul_MS_text = MyBase.Columns("myreport.myfordlul.MS_text")
            Me._columnmyreport_myfordlul_AS = MyBase.Columns("myreport.myfordlul.AS")
            Me._columnmyreport_myfordlul_AS_text = MyBase.Columns("myreport.myfordlul.AS_text")
            Me._columnmyreport_myfordlul_LS = MyBase.Columns("myreport.myfordlul.LS")
            Me._columnmyreport_myfordlul_LS_text = MyBase.Columns("myreport.myfordlul.LS_text")
            Me._columnmyreport_myfordlul_FS = MyBase.Columns("myreport.myfordlul.FS")
            Me._columnmyreport_myfordlul_FS_text = MyBase.Columns("myreport.myfordlul.FS_text")
            Me._columnmyreport_faktura_VJ_NF = MyBase.Columns("myreport.faktura_VJ.NF")
            Me._columnmyreport_AUB_A_NF = MyBase.Columns("myreport.AUB_A.NF")
            Me._columnmyreport_faktura_LJ_NU = MyBase.Columns("myreport.faktura_LJ.NU")
            Me._columnmyreport_faktura_VJ_NU = MyBase.Columns("myreport.faktura_VJ.NU")
            Me._columnmydebitor_contact1_FIRSTNAME = MyBase.Columns("mydebitor.contact1.FIRSTNAME")
            Me._columnmydebitor_contact1_LASTNAME = MyBase.Columns("mydebitor.contact1.LASTNAME")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me._columnmydebitor_KUNNR = New Global.System.Data.DataColumn("mydebitor.KUNNR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmydebitor_KUNNR.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmydebitor_KUNNR")
            Me._columnmydebitor_KUNNR.ExtendedProperties.Add("Generator_UserColumnName", "mydebitor.KUNNR")
            MyBase.Columns.Add(Me._columnmydebitor_KUNNR)
            Me._columnmydebitor_debitor_html = New Global.System.Data.DataColumn("mydebitor.debitor_html", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmydebitor_debitor_html.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmydebitor_debitor_html")
            Me._columnmydebitor_debitor_html.ExtendedProperties.Add("Generator_UserColumnName", "mydebitor.debitor_html")
            MyBase.Columns.Add(Me._columnmydebitor_debitor_html)
            Me._columnmydebitor_ABCC = New Global.System.Data.DataColumn("mydebitor.ABCC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmydebitor_ABCC.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmydebitor_ABCC")
            Me._columnmydebitor_ABCC.ExtendedProperties.Add("Generator_UserColumnName", "mydebitor.ABCC")
            MyBase.Columns.Add(Me._columnmydebitor_ABCC)
            Me._columnmydebitor_BRAN = New Global.System.Data.DataColumn("mydebitor.BRAN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmydebitor_BRAN.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmydebitor_BRAN")
            Me._columnmydebitor_BRAN.ExtendedProperties.Add("Generator_UserColumnName", "mydebitor.BRAN")
            MyBase.Columns.Add(Me._columnmydebitor_BRAN)
            Me._columnmydebitor_external_PARTNEREMPLOYEEID = New Global.System.Data.DataColumn("mydebitor.external.PARTNEREMPLOYEEID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmydebitor_external_PARTNEREMPLOYEEID.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmydebitor_external_PARTNEREMPLOYEEID")
            Me._columnmydebitor_external_PARTNEREMPLOYEEID.ExtendedProperties.Add("Generator_UserColumnName", "mydebitor.external.PARTNEREMPLOYEEID")
            MyBase.Columns.Add(Me._columnmydebitor_external_PARTNEREMPLOYEEID)
            Me._columnmydebitor_external_FIRSTNAME = New Global.System.Data.DataColumn("mydebitor.external.FIRSTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmydebitor_external_FIRSTNAME.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmydebitor_external_FIRSTNAME")
            Me._columnmydebitor_external_FIRSTNAME.ExtendedProperties.Add("Generator_UserColumnName", "mydebitor.external.FIRSTNAME")
            MyBase.Columns.Add(Me._columnmydebitor_external_FIRSTNAME)
            Me._columnmydebitor_external_LASTNAME = New Global.System.Data.DataColumn("mydebitor.external.LASTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmydebitor_external_LASTNAME.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmydebitor_external_LASTNAME")
            Me._columnmydebitor_external_LASTNAME.ExtendedProperties.Add("Generator_UserColumnName", "mydebitor.external.LASTNAME")
            MyBase.Columns.Add(Me._columnmydebitor_external_LASTNAME)
            Me._columnmyreport_faktura_LJ_BU = New Global.System.Data.DataColumn("myreport.faktura_LJ.BU", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_faktura_LJ_BU.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_faktura_LJ_BU")
            Me._columnmyreport_faktura_LJ_BU.ExtendedProperties.Add("Generator_UserColumnName", "myreport.faktura_LJ.BU")
            MyBase.Columns.Add(Me._columnmyreport_faktura_LJ_BU)
            Me._columnmyreport_faktura_VJ_BU = New Global.System.Data.DataColumn("myreport.faktura_VJ.BU", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_faktura_VJ_BU.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_faktura_VJ_BU")
            Me._columnmyreport_faktura_VJ_BU.ExtendedProperties.Add("Generator_UserColumnName", "myreport.faktura_VJ.BU")
            MyBase.Columns.Add(Me._columnmyreport_faktura_VJ_BU)
            Me._columnmyreport_AUB_A_BU = New Global.System.Data.DataColumn("myreport.AUB_A.BU", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_AUB_A_BU.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_AUB_A_BU")
            Me._columnmyreport_AUB_A_BU.ExtendedProperties.Add("Generator_UserColumnName", "myreport.AUB_A.BU")
            MyBase.Columns.Add(Me._columnmyreport_AUB_A_BU)
            Me._columnmyreport_ANB_A = New Global.System.Data.DataColumn("myreport.ANB_A", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_ANB_A.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_ANB_A")
            Me._columnmyreport_ANB_A.ExtendedProperties.Add("Generator_UserColumnName", "myreport.ANB_A")
            MyBase.Columns.Add(Me._columnmyreport_ANB_A)
            Me._columnmyreport_faktura_LJ_NF = New Global.System.Data.DataColumn("myreport.faktura_LJ.NF", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_faktura_LJ_NF.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_faktura_LJ_NF")
            Me._columnmyreport_faktura_LJ_NF.ExtendedProperties.Add("Generator_UserColumnName", "myreport.faktura_LJ.NF")
            MyBase.Columns.Add(Me._columnmyreport_faktura_LJ_NF)
            Me._columnmyreport_AUB_A_NU = New Global.System.Data.DataColumn("myreport.AUB_A.NU", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_AUB_A_NU.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_AUB_A_NU")
            Me._columnmyreport_AUB_A_NU.ExtendedProperties.Add("Generator_UserColumnName", "myreport.AUB_A.NU")
            MyBase.Columns.Add(Me._columnmyreport_AUB_A_NU)
            Me._columnmyreport_faktura_LJ_DB1EPVB = New Global.System.Data.DataColumn("myreport.faktura_LJ.DB1EPVB", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_faktura_LJ_DB1EPVB.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_faktura_LJ_DB1EPVB")
            Me._columnmyreport_faktura_LJ_DB1EPVB.ExtendedProperties.Add("Generator_UserColumnName", "myreport.faktura_LJ.DB1EPVB")
            MyBase.Columns.Add(Me._columnmyreport_faktura_LJ_DB1EPVB)
            Me._columnmyreport_faktura_VJ_DB1EPVB = New Global.System.Data.DataColumn("myreport.faktura_VJ.DB1EPVB", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_faktura_VJ_DB1EPVB.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_faktura_VJ_DB1EPVB")
            Me._columnmyreport_faktura_VJ_DB1EPVB.ExtendedProperties.Add("Generator_UserColumnName", "myreport.faktura_VJ.DB1EPVB")
            MyBase.Columns.Add(Me._columnmyreport_faktura_VJ_DB1EPVB)
            Me._columnmyreport_AUB_A_DB1EPVB = New Global.System.Data.DataColumn("myreport.AUB_A.DB1EPVB", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_AUB_A_DB1EPVB.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_AUB_A_DB1EPVB")
            Me._columnmyreport_AUB_A_DB1EPVB.ExtendedProperties.Add("Generator_UserColumnName", "myreport.AUB_A.DB1EPVB")
            MyBase.Columns.Add(Me._columnmyreport_AUB_A_DB1EPVB)
            Me._columnmyreport_faktura_LJ_DB1EPVA = New Global.System.Data.DataColumn("myreport.faktura_LJ.DB1EPVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_faktura_LJ_DB1EPVA.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_faktura_LJ_DB1EPVA")
            Me._columnmyreport_faktura_LJ_DB1EPVA.ExtendedProperties.Add("Generator_UserColumnName", "myreport.faktura_LJ.DB1EPVA")
            MyBase.Columns.Add(Me._columnmyreport_faktura_LJ_DB1EPVA)
            Me._columnmyreport_faktura_VJ_DB1EPVA = New Global.System.Data.DataColumn("myreport.faktura_VJ.DB1EPVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_faktura_VJ_DB1EPVA.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_faktura_VJ_DB1EPVA")
            Me._columnmyreport_faktura_VJ_DB1EPVA.ExtendedProperties.Add("Generator_UserColumnName", "myreport.faktura_VJ.DB1EPVA")
            MyBase.Columns.Add(Me._columnmyreport_faktura_VJ_DB1EPVA)
            Me._columnmyreport_AUB_A_DB1EPVA = New Global.System.Data.DataColumn("myreport.AUB_A.DB1EPVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_AUB_A_DB1EPVA.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_AUB_A_DB1EPVA")
            Me._columnmyreport_AUB_A_DB1EPVA.ExtendedProperties.Add("Generator_UserColumnName", "myreport.AUB_A.DB1EPVA")
            MyBase.Columns.Add(Me._columnmyreport_AUB_A_DB1EPVA)
            Me._columnmyreport_myfordlul_FZZ = New Global.System.Data.DataColumn("myreport.myfordlul.FZZ", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_myfordlul_FZZ.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_myfordlul_FZZ")
            Me._columnmyreport_myfordlul_FZZ.ExtendedProperties.Add("Generator_UserColumnName", "myreport.myfordlul.FZZ")
            MyBase.Columns.Add(Me._columnmyreport_myfordlul_FZZ)
            Me._columnmyreport_myfordlul_NFP = New Global.System.Data.DataColumn("myreport.myfordlul.NFP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_myfordlul_NFP.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_myfordlul_NFP")
            Me._columnmyreport_myfordlul_NFP.ExtendedProperties.Add("Generator_UserColumnName", "myreport.myfordlul.NFP")
            MyBase.Columns.Add(Me._columnmyreport_myfordlul_NFP)
            Me._columnmyreport_myfordlul_AF = New Global.System.Data.DataColumn("myreport.myfordlul.AF", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_myfordlul_AF.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_myfordlul_AF")
            Me._columnmyreport_myfordlul_AF.ExtendedProperties.Add("Generator_UserColumnName", "myreport.myfordlul.AF")
            MyBase.Columns.Add(Me._columnmyreport_myfordlul_AF)
            Me._columnmyreport_myfordlul_KL = New Global.System.Data.DataColumn("myreport.myfordlul.KL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_myfordlul_KL.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_myfordlul_KL")
            Me._columnmyreport_myfordlul_KL.ExtendedProperties.Add("Generator_UserColumnName", "myreport.myfordlul.KL")
            MyBase.Columns.Add(Me._columnmyreport_myfordlul_KL)
            Me._columnmyreport_myfordlul_ZB = New Global.System.Data.DataColumn("myreport.myfordlul.ZB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_myfordlul_ZB.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_myfordlul_ZB")
            Me._columnmyreport_myfordlul_ZB.ExtendedProperties.Add("Generator_UserColumnName", "myreport.myfordlul.ZB")
            MyBase.Columns.Add(Me._columnmyreport_myfordlul_ZB)
            Me._columnmyreport_myfordlul_MS = New Global.System.Data.DataColumn("myreport.myfordlul.MS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_myfordlul_MS.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_myfordlul_MS")
            Me._columnmyreport_myfordlul_MS.ExtendedProperties.Add("Generator_UserColumnName", "myreport.myfordlul.MS")
            MyBase.Columns.Add(Me._columnmyreport_myfordlul_MS)
            Me._columnmyreport_myfordlul_MS_text = New Global.System.Data.DataColumn("myreport.myfordlul.MS_text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_myfordlul_MS_text.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_myfordlul_MS_text")
            Me._columnmyreport_myfordlul_MS_text.ExtendedProperties.Add("Generator_UserColumnName", "myreport.myfordlul.MS_text")
            MyBase.Columns.Add(Me._columnmyreport_myfordlul_MS_text)
            Me._columnmyreport_myfordlul_AS = New Global.System.Data.DataColumn("myreport.myfordlul.AS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_myfordlul_AS.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_myfordlul_AS")
            Me._columnmyreport_myfordlul_AS.ExtendedProperties.Add("Generator_UserColumnName", "myreport.myfordlul.AS")
            MyBase.Columns.Add(Me._columnmyreport_myfordlul_AS)
            Me._columnmyreport_myfordlul_AS_text = New Global.System.Data.DataColumn("myreport.myfordlul.AS_text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_myfordlul_AS_text.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_myfordlul_AS_text")
            Me._columnmyreport_myfordlul_AS_text.ExtendedProperties.Add("Generator_UserColumnName", "myreport.myfordlul.AS_text")
            MyBase.Columns.Add(Me._columnmyreport_myfordlul_AS_text)
            Me._columnmyreport_myfordlul_LS = New Global.System.Data.DataColumn("myreport.myfordlul.LS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_myfordlul_LS.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_myfordlul_LS")
            Me._columnmyreport_myfordlul_LS.ExtendedProperties.Add("Generator_UserColumnName", "myreport.myfordlul.LS")
            MyBase.Columns.Add(Me._columnmyreport_myfordlul_LS)
            Me._columnmyreport_myfordlul_LS_text = New Global.System.Data.DataColumn("myreport.myfordlul.LS_text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_myfordlul_LS_text.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_myfordlul_LS_text")
            Me._columnmyreport_myfordlul_LS_text.ExtendedProperties.Add("Generator_UserColumnName", "myreport.myfordlul.LS_text")
            MyBase.Columns.Add(Me._columnmyreport_myfordlul_LS_text)
            Me._columnmyreport_myfordlul_FS = New Global.System.Data.DataColumn("myreport.myfordlul.FS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_myfordlul_FS.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_myfordlul_FS")
            Me._columnmyreport_myfordlul_FS.ExtendedProperties.Add("Generator_UserColumnName", "myreport.myfordlul.FS")
            MyBase.Columns.Add(Me._columnmyreport_myfordlul_FS)
            Me._columnmyreport_myfordlul_FS_text = New Global.System.Data.DataColumn("myreport.myfordlul.FS_text", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_myfordlul_FS_text.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_myfordlul_FS_text")
            Me._columnmyreport_myfordlul_FS_text.ExtendedProperties.Add("Generator_UserColumnName", "myreport.myfordlul.FS_text")
            MyBase.Columns.Add(Me._columnmyreport_myfordlul_FS_text)
            Me._columnmyreport_faktura_VJ_NF = New Global.System.Data.DataColumn("myreport.faktura_VJ.NF", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_faktura_VJ_NF.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_faktura_VJ_NF")
            Me._columnmyreport_faktura_VJ_NF.ExtendedProperties.Add("Generator_UserColumnName", "myreport.faktura_VJ.NF")
            MyBase.Columns.Add(Me._columnmyreport_faktura_VJ_NF)
            Me._columnmyreport_AUB_A_NF = New Global.System.Data.DataColumn("myreport.AUB_A.NF", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_AUB_A_NF.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_AUB_A_NF")
            Me._columnmyreport_AUB_A_NF.ExtendedProperties.Add("Generator_UserColumnName", "myreport.AUB_A.NF")
            MyBase.Columns.Add(Me._columnmyreport_AUB_A_NF)
            Me._columnmyreport_faktura_LJ_NU = New Global.System.Data.DataColumn("myreport.faktura_LJ.NU", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_faktura_LJ_NU.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_faktura_LJ_NU")
            Me._columnmyreport_faktura_LJ_NU.ExtendedProperties.Add("Generator_UserColumnName", "myreport.faktura_LJ.NU")
            MyBase.Columns.Add(Me._columnmyreport_faktura_LJ_NU)
            Me._columnmyreport_faktura_VJ_NU = New Global.System.Data.DataColumn("myreport.faktura_VJ.NU", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmyreport_faktura_VJ_NU.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmyreport_faktura_VJ_NU")
            Me._columnmyreport_faktura_VJ_NU.ExtendedProperties.Add("Generator_UserColumnName", "myreport.faktura_VJ.NU")
            MyBase.Columns.Add(Me._columnmyreport_faktura_VJ_NU)
            Me._columnmydebitor_contact1_FIRSTNAME = New Global.System.Data.DataColumn("mydebitor.contact1.FIRSTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmydebitor_contact1_FIRSTNAME.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmydebitor_contact1_FIRSTNAME")
            Me._columnmydebitor_contact1_FIRSTNAME.ExtendedProperties.Add("Generator_UserColumnName", "mydebitor.contact1.FIRSTNAME")
            MyBase.Columns.Add(Me._columnmydebitor_contact1_FIRSTNAME)
            Me._columnmydebitor_contact1_LASTNAME = New Global.System.Data.DataColumn("mydebitor.contact1.LASTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnmydebitor_contact1_LASTNAME.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnmydebitor_contact1_LASTNAME")
            Me._columnmydebitor_contact1_LASTNAME.ExtendedProperties.Add("Generator_UserColumnName", "mydebitor.contact1.LASTNAME")
            MyBase.Columns.Add(Me._columnmydebitor_contact1_LASTNAME)
            Me._columnmydebitor_KUNNR.Caption = "Projektname"
            Me._columnmydebitor_debitor_html.Caption = "Projektbeschreibung"
            Me._columnmydebitor_ABCC.Caption = "erstellt"
            Me._columnmydebitor_BRAN.Caption = "Fortschritt"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewReportRow() As ReportRow
            Return CType(Me.NewRow,ReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ReportRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ReportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ReportRowChangedEvent) Is Nothing) Then
                RaiseEvent ReportRowChanged(Me, New ReportRowChangeEvent(CType(e.Row,ReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ReportRowChangingEvent) Is Nothing) Then
                RaiseEvent ReportRowChanging(Me, New ReportRowChangeEvent(CType(e.Row,ReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ReportRowDeletedEvent) Is Nothing) Then
                RaiseEvent ReportRowDeleted(Me, New ReportRowChangeEvent(CType(e.Row,ReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ReportRowDeletingEvent) Is Nothing) Then
                RaiseEvent ReportRowDeleting(Me, New ReportRowChangeEvent(CType(e.Row,ReportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveReportRow(ByVal row As ReportRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSet1 = New DataSet1()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ReportDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ReportRow
        Inherits Global.System.Data.DataRow
        
        Private tableReport As ReportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReport = CType(Me.Table,ReportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _mydebitor_KUNNR() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._mydebitor_KUNNRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte mydebitor.KUNNR in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._mydebitor_KUNNRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _mydebitor_debitor_html() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._mydebitor_debitor_htmlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte mydebitor.debitor_html in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._mydebitor_debitor_htmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _mydebitor_ABCC() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._mydebitor_ABCCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte mydebitor.ABCC in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._mydebitor_ABCCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _mydebitor_BRAN() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._mydebitor_BRANColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte mydebitor.BRAN in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._mydebitor_BRANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _mydebitor_external_PARTNEREMPLOYEEID() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._mydebitor_external_PARTNEREMPLOYEEIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte mydebitor.external.PARTNEREMPLOYEEID in Tabelle Report ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._mydebitor_external_PARTNEREMPLOYEEIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _mydebitor_external_FIRSTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._mydebitor_external_FIRSTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte mydebitor.external.FIRSTNAME in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._mydebitor_external_FIRSTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _mydebitor_external_LASTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._mydebitor_external_LASTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte mydebitor.external.LASTNAME in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._mydebitor_external_LASTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_faktura_LJ_BU() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_faktura_LJ_BUColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.faktura_LJ.BU in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_faktura_LJ_BUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_faktura_VJ_BU() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_faktura_VJ_BUColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.faktura_VJ.BU in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_faktura_VJ_BUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_AUB_A_BU() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_AUB_A_BUColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.AUB_A.BU in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_AUB_A_BUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_ANB_A() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_ANB_AColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.ANB_A in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_ANB_AColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_faktura_LJ_NF() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_faktura_LJ_NFColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.faktura_LJ.NF in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_faktura_LJ_NFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_AUB_A_NU() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_AUB_A_NUColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.AUB_A.NU in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_AUB_A_NUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_faktura_LJ_DB1EPVB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_faktura_LJ_DB1EPVBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.faktura_LJ.DB1EPVB in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_faktura_LJ_DB1EPVBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_faktura_VJ_DB1EPVB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_faktura_VJ_DB1EPVBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.faktura_VJ.DB1EPVB in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_faktura_VJ_DB1EPVBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_AUB_A_DB1EPVB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_AUB_A_DB1EPVBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.AUB_A.DB1EPVB in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_AUB_A_DB1EPVBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_faktura_LJ_DB1EPVA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_faktura_LJ_DB1EPVAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.faktura_LJ.DB1EPVA in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_faktura_LJ_DB1EPVAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_faktura_VJ_DB1EPVA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_faktura_VJ_DB1EPVAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.faktura_VJ.DB1EPVA in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_faktura_VJ_DB1EPVAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_AUB_A_DB1EPVA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_AUB_A_DB1EPVAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.AUB_A.DB1EPVA in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_AUB_A_DB1EPVAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_myfordlul_FZZ() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_myfordlul_FZZColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.myfordlul.FZZ in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_myfordlul_FZZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_myfordlul_NFP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_myfordlul_NFPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.myfordlul.NFP in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_myfordlul_NFPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_myfordlul_AF() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_myfordlul_AFColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.myfordlul.AF in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_myfordlul_AFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_myfordlul_KL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_myfordlul_KLColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.myfordlul.KL in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_myfordlul_KLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_myfordlul_ZB() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_myfordlul_ZBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.myfordlul.ZB in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_myfordlul_ZBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_myfordlul_MS() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_myfordlul_MSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.myfordlul.MS in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_myfordlul_MSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_myfordlul_MS_text() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_myfordlul_MS_textColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.myfordlul.MS_text in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_myfordlul_MS_textColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_myfordlul_AS() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_myfordlul_ASColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.myfordlul.AS in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_myfordlul_ASColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_myfordlul_AS_text() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_myfordlul_AS_textColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.myfordlul.AS_text in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_myfordlul_AS_textColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_myfordlul_LS() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_myfordlul_LSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.myfordlul.LS in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_myfordlul_LSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_myfordlul_LS_text() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_myfordlul_LS_textColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.myfordlul.LS_text in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_myfordlul_LS_textColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_myfordlul_FS() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_myfordlul_FSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.myfordlul.FS in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_myfordlul_FSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_myfordlul_FS_text() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_myfordlul_FS_textColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.myfordlul.FS_text in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_myfordlul_FS_textColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_faktura_VJ_NF() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_faktura_VJ_NFColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.faktura_VJ.NF in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_faktura_VJ_NFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_AUB_A_NF() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_AUB_A_NFColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.AUB_A.NF in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_AUB_A_NFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_faktura_LJ_NU() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_faktura_LJ_NUColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.faktura_LJ.NU in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_faktura_LJ_NUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _myreport_faktura_VJ_NU() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableReport._myreport_faktura_VJ_NUColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte myreport.faktura_VJ.NU in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._myreport_faktura_VJ_NUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _mydebitor_contact1_FIRSTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._mydebitor_contact1_FIRSTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte mydebitor.contact1.FIRSTNAME in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._mydebitor_contact1_FIRSTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _mydebitor_contact1_LASTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableReport._mydebitor_contact1_LASTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte mydebitor.contact1.LASTNAME in Tabelle Report ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableReport._mydebitor_contact1_LASTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_mydebitor_KUNNRNull() As Boolean
            Return Me.IsNull(Me.tableReport._mydebitor_KUNNRColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_mydebitor_KUNNRNull()
            Me(Me.tableReport._mydebitor_KUNNRColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_mydebitor_debitor_htmlNull() As Boolean
            Return Me.IsNull(Me.tableReport._mydebitor_debitor_htmlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_mydebitor_debitor_htmlNull()
            Me(Me.tableReport._mydebitor_debitor_htmlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_mydebitor_ABCCNull() As Boolean
            Return Me.IsNull(Me.tableReport._mydebitor_ABCCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_mydebitor_ABCCNull()
            Me(Me.tableReport._mydebitor_ABCCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_mydebitor_BRANNull() As Boolean
            Return Me.IsNull(Me.tableReport._mydebitor_BRANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_mydebitor_BRANNull()
            Me(Me.tableReport._mydebitor_BRANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_mydebitor_external_PARTNEREMPLOYEEIDNull() As Boolean
            Return Me.IsNull(Me.tableReport._mydebitor_external_PARTNEREMPLOYEEIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_mydebitor_external_PARTNEREMPLOYEEIDNull()
            Me(Me.tableReport._mydebitor_external_PARTNEREMPLOYEEIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_mydebitor_external_FIRSTNAMENull() As Boolean
            Return Me.IsNull(Me.tableReport._mydebitor_external_FIRSTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_mydebitor_external_FIRSTNAMENull()
            Me(Me.tableReport._mydebitor_external_FIRSTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_mydebitor_external_LASTNAMENull() As Boolean
            Return Me.IsNull(Me.tableReport._mydebitor_external_LASTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_mydebitor_external_LASTNAMENull()
            Me(Me.tableReport._mydebitor_external_LASTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_faktura_LJ_BUNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_faktura_LJ_BUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_faktura_LJ_BUNull()
            Me(Me.tableReport._myreport_faktura_LJ_BUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_faktura_VJ_BUNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_faktura_VJ_BUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_faktura_VJ_BUNull()
            Me(Me.tableReport._myreport_faktura_VJ_BUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_AUB_A_BUNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_AUB_A_BUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_AUB_A_BUNull()
            Me(Me.tableReport._myreport_AUB_A_BUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_ANB_ANull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_ANB_AColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_ANB_ANull()
            Me(Me.tableReport._myreport_ANB_AColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_faktura_LJ_NFNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_faktura_LJ_NFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_faktura_LJ_NFNull()
            Me(Me.tableReport._myreport_faktura_LJ_NFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_AUB_A_NUNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_AUB_A_NUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_AUB_A_NUNull()
            Me(Me.tableReport._myreport_AUB_A_NUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_faktura_LJ_DB1EPVBNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_faktura_LJ_DB1EPVBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_faktura_LJ_DB1EPVBNull()
            Me(Me.tableReport._myreport_faktura_LJ_DB1EPVBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_faktura_VJ_DB1EPVBNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_faktura_VJ_DB1EPVBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_faktura_VJ_DB1EPVBNull()
            Me(Me.tableReport._myreport_faktura_VJ_DB1EPVBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_AUB_A_DB1EPVBNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_AUB_A_DB1EPVBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_AUB_A_DB1EPVBNull()
            Me(Me.tableReport._myreport_AUB_A_DB1EPVBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_faktura_LJ_DB1EPVANull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_faktura_LJ_DB1EPVAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_faktura_LJ_DB1EPVANull()
            Me(Me.tableReport._myreport_faktura_LJ_DB1EPVAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_faktura_VJ_DB1EPVANull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_faktura_VJ_DB1EPVAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_faktura_VJ_DB1EPVANull()
            Me(Me.tableReport._myreport_faktura_VJ_DB1EPVAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_AUB_A_DB1EPVANull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_AUB_A_DB1EPVAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_AUB_A_DB1EPVANull()
            Me(Me.tableReport._myreport_AUB_A_DB1EPVAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_myfordlul_FZZNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_myfordlul_FZZColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_myfordlul_FZZNull()
            Me(Me.tableReport._myreport_myfordlul_FZZColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_myfordlul_NFPNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_myfordlul_NFPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_myfordlul_NFPNull()
            Me(Me.tableReport._myreport_myfordlul_NFPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_myfordlul_AFNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_myfordlul_AFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_myfordlul_AFNull()
            Me(Me.tableReport._myreport_myfordlul_AFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_myfordlul_KLNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_myfordlul_KLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_myfordlul_KLNull()
            Me(Me.tableReport._myreport_myfordlul_KLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_myfordlul_ZBNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_myfordlul_ZBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_myfordlul_ZBNull()
            Me(Me.tableReport._myreport_myfordlul_ZBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_myfordlul_MSNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_myfordlul_MSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_myfordlul_MSNull()
            Me(Me.tableReport._myreport_myfordlul_MSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_myfordlul_MS_textNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_myfordlul_MS_textColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_myfordlul_MS_textNull()
            Me(Me.tableReport._myreport_myfordlul_MS_textColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_myfordlul_ASNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_myfordlul_ASColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_myfordlul_ASNull()
            Me(Me.tableReport._myreport_myfordlul_ASColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_myfordlul_AS_textNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_myfordlul_AS_textColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_myfordlul_AS_textNull()
            Me(Me.tableReport._myreport_myfordlul_AS_textColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_myfordlul_LSNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_myfordlul_LSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_myfordlul_LSNull()
            Me(Me.tableReport._myreport_myfordlul_LSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_myfordlul_LS_textNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_myfordlul_LS_textColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_myfordlul_LS_textNull()
            Me(Me.tableReport._myreport_myfordlul_LS_textColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_myfordlul_FSNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_myfordlul_FSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_myfordlul_FSNull()
            Me(Me.tableReport._myreport_myfordlul_FSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_myfordlul_FS_textNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_myfordlul_FS_textColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_myfordlul_FS_textNull()
            Me(Me.tableReport._myreport_myfordlul_FS_textColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_faktura_VJ_NFNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_faktura_VJ_NFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_faktura_VJ_NFNull()
            Me(Me.tableReport._myreport_faktura_VJ_NFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_AUB_A_NFNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_AUB_A_NFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_AUB_A_NFNull()
            Me(Me.tableReport._myreport_AUB_A_NFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_faktura_LJ_NUNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_faktura_LJ_NUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_faktura_LJ_NUNull()
            Me(Me.tableReport._myreport_faktura_LJ_NUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_myreport_faktura_VJ_NUNull() As Boolean
            Return Me.IsNull(Me.tableReport._myreport_faktura_VJ_NUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_myreport_faktura_VJ_NUNull()
            Me(Me.tableReport._myreport_faktura_VJ_NUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_mydebitor_contact1_FIRSTNAMENull() As Boolean
            Return Me.IsNull(Me.tableReport._mydebitor_contact1_FIRSTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_mydebitor_contact1_FIRSTNAMENull()
            Me(Me.tableReport._mydebitor_contact1_FIRSTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_mydebitor_contact1_LASTNAMENull() As Boolean
            Return Me.IsNull(Me.tableReport._mydebitor_contact1_LASTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_mydebitor_contact1_LASTNAMENull()
            Me(Me.tableReport._mydebitor_contact1_LASTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ReportRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ReportRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ReportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ReportRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
