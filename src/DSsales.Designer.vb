'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DSsales"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DSsales
    Inherits Global.System.Data.DataSet
    
    Private tableDT_13 As DT_13DataTable
    
    Private tableDT_01 As DT_01DataTable
    
    Private tableDT_03 As DT_03DataTable
    
    Private tableDT_04 As DT_04DataTable
    
    Private tableDT_05 As DT_05DataTable
    
    Private tableDT_06 As DT_06DataTable
    
    Private tableDT_07 As DT_07DataTable
    
    Private tableDT_08 As DT_08DataTable
    
    Private tableDT_09 As DT_09DataTable
    
    Private tableDT_10 As DT_10DataTable
    
    Private tableDT_11 As DT_11DataTable
    
    Private tableDT_12 As DT_12DataTable
    
    Private tableDT_14a As DT_14aDataTable
    
    Private tableDT_14b As DT_14bDataTable
    
    Private tableDT_15a As DT_15aDataTable
    
    Private tableDT_15b As DT_15bDataTable
    
    Private tableDT_16 As DT_16DataTable
    
    Private tableDT_19a As DT_19aDataTable
    
    Private tableDT_19b As DT_19bDataTable
    
    Private tableDT_20a As DT_20aDataTable
    
    Private tableDT_x1 As DT_x1DataTable
    
    Private tableDT_HH As DT_HHDataTable
    
    Private tableDT_02_Unter As DT_02_UnterDataTable
    
    Private tableDT_02_Haupt As DT_02_HauptDataTable
    
    Private tableDT_11_Unter As DT_11_UnterDataTable
    
    Private tableDT_21a As DT_21aDataTable
    
    Private tableDT_21b As DT_21bDataTable
    
    Private tableDT_17 As DT_17DataTable
    
    Private tableDT_17U As DT_17UDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
            If (Not (ds.Tables("DT_13")) Is Nothing) Then
                MyBase.Tables.Add(New DT_13DataTable(ds.Tables("DT_13")))
            End If
            If (Not (ds.Tables("DT_01")) Is Nothing) Then
                MyBase.Tables.Add(New DT_01DataTable(ds.Tables("DT_01")))
            End If
            If (Not (ds.Tables("DT_03")) Is Nothing) Then
                MyBase.Tables.Add(New DT_03DataTable(ds.Tables("DT_03")))
            End If
            If (Not (ds.Tables("DT_04")) Is Nothing) Then
                MyBase.Tables.Add(New DT_04DataTable(ds.Tables("DT_04")))
            End If
            If (Not (ds.Tables("DT_05")) Is Nothing) Then
                MyBase.Tables.Add(New DT_05DataTable(ds.Tables("DT_05")))
            End If
            If (Not (ds.Tables("DT_06")) Is Nothing) Then
                MyBase.Tables.Add(New DT_06DataTable(ds.Tables("DT_06")))
            End If
            If (Not (ds.Tables("DT_07")) Is Nothing) Then
                MyBase.Tables.Add(New DT_07DataTable(ds.Tables("DT_07")))
            End If
            If (Not (ds.Tables("DT_08")) Is Nothing) Then
                MyBase.Tables.Add(New DT_08DataTable(ds.Tables("DT_08")))
            End If
            If (Not (ds.Tables("DT_09")) Is Nothing) Then
                MyBase.Tables.Add(New DT_09DataTable(ds.Tables("DT_09")))
            End If
            If (Not (ds.Tables("DT_10")) Is Nothing) Then
                MyBase.Tables.Add(New DT_10DataTable(ds.Tables("DT_10")))
            End If
            If (Not (ds.Tables("DT_11")) Is Nothing) Then
                MyBase.Tables.Add(New DT_11DataTable(ds.Tables("DT_11")))
            End If
            If (Not (ds.Tables("DT_12")) Is Nothing) Then
                MyBase.Tables.Add(New DT_12DataTable(ds.Tables("DT_12")))
            End If
            If (Not (ds.Tables("DT_14a")) Is Nothing) Then
                MyBase.Tables.Add(New DT_14aDataTable(ds.Tables("DT_14a")))
            End If
            If (Not (ds.Tables("DT_14b")) Is Nothing) Then
                MyBase.Tables.Add(New DT_14bDataTable(ds.Tables("DT_14b")))
            End If
            If (Not (ds.Tables("DT_15a")) Is Nothing) Then
                MyBase.Tables.Add(New DT_15aDataTable(ds.Tables("DT_15a")))
            End If
            If (Not (ds.Tables("DT_15b")) Is Nothing) Then
                MyBase.Tables.Add(New DT_15bDataTable(ds.Tables("DT_15b")))
            End If
            If (Not (ds.Tables("DT_16")) Is Nothing) Then
                MyBase.Tables.Add(New DT_16DataTable(ds.Tables("DT_16")))
            End If
            If (Not (ds.Tables("DT_19a")) Is Nothing) Then
                MyBase.Tables.Add(New DT_19aDataTable(ds.Tables("DT_19a")))
            End If
            If (Not (ds.Tables("DT_19b")) Is Nothing) Then
                MyBase.Tables.Add(New DT_19bDataTable(ds.Tables("DT_19b")))
            End If
            If (Not (ds.Tables("DT_20a")) Is Nothing) Then
                MyBase.Tables.Add(New DT_20aDataTable(ds.Tables("DT_20a")))
            End If
            If (Not (ds.Tables("DT_x1")) Is Nothing) Then
                MyBase.Tables.Add(New DT_x1DataTable(ds.Tables("DT_x1")))
            End If
            If (Not (ds.Tables("DT_HH")) Is Nothing) Then
                MyBase.Tables.Add(New DT_HHDataTable(ds.Tables("DT_HH")))
            End If
            If (Not (ds.Tables("DT_02_Unter")) Is Nothing) Then
                MyBase.Tables.Add(New DT_02_UnterDataTable(ds.Tables("DT_02_Unter")))
            End If
            If (Not (ds.Tables("DT_02_Haupt")) Is Nothing) Then
                MyBase.Tables.Add(New DT_02_HauptDataTable(ds.Tables("DT_02_Haupt")))
            End If
            If (Not (ds.Tables("DT_11_Unter")) Is Nothing) Then
                MyBase.Tables.Add(New DT_11_UnterDataTable(ds.Tables("DT_11_Unter")))
            End If
            If (Not (ds.Tables("DT_21a")) Is Nothing) Then
                MyBase.Tables.Add(New DT_21aDataTable(ds.Tables("DT_21a")))
            End If
            If (Not (ds.Tables("DT_21b")) Is Nothing) Then
                MyBase.Tables.Add(New DT_21bDataTable(ds.Tables("DT_21b")))
            End If
            If (Not (ds.Tables("DT_17")) Is Nothing) Then
                MyBase.Tables.Add(New DT_17DataTable(ds.Tables("DT_17")))
            End If
            If (Not (ds.Tables("DT_17U")) Is Nothing) Then
                MyBase.Tables.Add(New DT_17UDataTable(ds.Tables("DT_17U")))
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_13() As DT_13DataTable
        Get
            Return Me.tableDT_13
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_01() As DT_01DataTable
        Get
            Return Me.tableDT_01
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_03() As DT_03DataTable
        Get
            Return Me.tableDT_03
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_04() As DT_04DataTable
        Get
            Return Me.tableDT_04
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_05() As DT_05DataTable
        Get
            Return Me.tableDT_05
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_06() As DT_06DataTable
        Get
            Return Me.tableDT_06
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_07() As DT_07DataTable
        Get
            Return Me.tableDT_07
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_08() As DT_08DataTable
        Get
            Return Me.tableDT_08
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_09() As DT_09DataTable
        Get
            Return Me.tableDT_09
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_10() As DT_10DataTable
        Get
            Return Me.tableDT_10
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_11() As DT_11DataTable
        Get
            Return Me.tableDT_11
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_12() As DT_12DataTable
        Get
            Return Me.tableDT_12
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_14a() As DT_14aDataTable
        Get
            Return Me.tableDT_14a
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_14b() As DT_14bDataTable
        Get
            Return Me.tableDT_14b
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_15a() As DT_15aDataTable
        Get
            Return Me.tableDT_15a
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_15b() As DT_15bDataTable
        Get
            Return Me.tableDT_15b
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_16() As DT_16DataTable
        Get
            Return Me.tableDT_16
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_19a() As DT_19aDataTable
        Get
            Return Me.tableDT_19a
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_19b() As DT_19bDataTable
        Get
            Return Me.tableDT_19b
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_20a() As DT_20aDataTable
        Get
            Return Me.tableDT_20a
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_x1() As DT_x1DataTable
        Get
            Return Me.tableDT_x1
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_HH() As DT_HHDataTable
        Get
            Return Me.tableDT_HH
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_02_Unter() As DT_02_UnterDataTable
        Get
            Return Me.tableDT_02_Unter
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_02_Haupt() As DT_02_HauptDataTable
        Get
            Return Me.tableDT_02_Haupt
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_11_Unter() As DT_11_UnterDataTable
        Get
            Return Me.tableDT_11_Unter
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_21a() As DT_21aDataTable
        Get
            Return Me.tableDT_21a
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_21b() As DT_21bDataTable
        Get
            Return Me.tableDT_21b
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_17() As DT_17DataTable
        Get
            Return Me.tableDT_17
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DT_17U() As DT_17UDataTable
        Get
            Return Me.tableDT_17U
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DSsales = CType(MyBase.Clone,DSsales)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("DT_13")) Is Nothing) Then
                MyBase.Tables.Add(New DT_13DataTable(ds.Tables("DT_13")))
            End If
            If (Not (ds.Tables("DT_01")) Is Nothing) Then
                MyBase.Tables.Add(New DT_01DataTable(ds.Tables("DT_01")))
            End If
            If (Not (ds.Tables("DT_03")) Is Nothing) Then
                MyBase.Tables.Add(New DT_03DataTable(ds.Tables("DT_03")))
            End If
            If (Not (ds.Tables("DT_04")) Is Nothing) Then
                MyBase.Tables.Add(New DT_04DataTable(ds.Tables("DT_04")))
            End If
            If (Not (ds.Tables("DT_05")) Is Nothing) Then
                MyBase.Tables.Add(New DT_05DataTable(ds.Tables("DT_05")))
            End If
            If (Not (ds.Tables("DT_06")) Is Nothing) Then
                MyBase.Tables.Add(New DT_06DataTable(ds.Tables("DT_06")))
            End If
            If (Not (ds.Tables("DT_07")) Is Nothing) Then
                MyBase.Tables.Add(New DT_07DataTable(ds.Tables("DT_07")))
            End If
            If (Not (ds.Tables("DT_08")) Is Nothing) Then
                MyBase.Tables.Add(New DT_08DataTable(ds.Tables("DT_08")))
            End If
            If (Not (ds.Tables("DT_09")) Is Nothing) Then
                MyBase.Tables.Add(New DT_09DataTable(ds.Tables("DT_09")))
            End If
            If (Not (ds.Tables("DT_10")) Is Nothing) Then
                MyBase.Tables.Add(New DT_10DataTable(ds.Tables("DT_10")))
            End If
            If (Not (ds.Tables("DT_11")) Is Nothing) Then
                MyBase.Tables.Add(New DT_11DataTable(ds.Tables("DT_11")))
            End If
            If (Not (ds.Tables("DT_12")) Is Nothing) Then
                MyBase.Tables.Add(New DT_12DataTable(ds.Tables("DT_12")))
            End If
            If (Not (ds.Tables("DT_14a")) Is Nothing) Then
                MyBase.Tables.Add(New DT_14aDataTable(ds.Tables("DT_14a")))
            End If
            If (Not (ds.Tables("DT_14b")) Is Nothing) Then
                MyBase.Tables.Add(New DT_14bDataTable(ds.Tables("DT_14b")))
            End If
            If (Not (ds.Tables("DT_15a")) Is Nothing) Then
                MyBase.Tables.Add(New DT_15aDataTable(ds.Tables("DT_15a")))
            End If
            If (Not (ds.Tables("DT_15b")) Is Nothing) Then
                MyBase.Tables.Add(New DT_15bDataTable(ds.Tables("DT_15b")))
            End If
            If (Not (ds.Tables("DT_16")) Is Nothing) Then
                MyBase.Tables.Add(New DT_16DataTable(ds.Tables("DT_16")))
            End If
            If (Not (ds.Tables("DT_19a")) Is Nothing) Then
                MyBase.Tables.Add(New DT_19aDataTable(ds.Tables("DT_19a")))
            End If
            If (Not (ds.Tables("DT_19b")) Is Nothing) Then
                MyBase.Tables.Add(New DT_19bDataTable(ds.Tables("DT_19b")))
            End If
            If (Not (ds.Tables("DT_20a")) Is Nothing) Then
                MyBase.Tables.Add(New DT_20aDataTable(ds.Tables("DT_20a")))
            End If
            If (Not (ds.Tables("DT_x1")) Is Nothing) Then
                MyBase.Tables.Add(New DT_x1DataTable(ds.Tables("DT_x1")))
            End If
            If (Not (ds.Tables("DT_HH")) Is Nothing) Then
                MyBase.Tables.Add(New DT_HHDataTable(ds.Tables("DT_HH")))
            End If
            If (Not (ds.Tables("DT_02_Unter")) Is Nothing) Then
                MyBase.Tables.Add(New DT_02_UnterDataTable(ds.Tables("DT_02_Unter")))
            End If
            If (Not (ds.Tables("DT_02_Haupt")) Is Nothing) Then
                MyBase.Tables.Add(New DT_02_HauptDataTable(ds.Tables("DT_02_Haupt")))
            End If
            If (Not (ds.Tables("DT_11_Unter")) Is Nothing) Then
                MyBase.Tables.Add(New DT_11_UnterDataTable(ds.Tables("DT_11_Unter")))
            End If
            If (Not (ds.Tables("DT_21a")) Is Nothing) Then
                MyBase.Tables.Add(New DT_21aDataTable(ds.Tables("DT_21a")))
            End If
            If (Not (ds.Tables("DT_21b")) Is Nothing) Then
                MyBase.Tables.Add(New DT_21bDataTable(ds.Tables("DT_21b")))
            End If
            If (Not (ds.Tables("DT_17")) Is Nothing) Then
                MyBase.Tables.Add(New DT_17DataTable(ds.Tables("DT_17")))
            End If
            If (Not (ds.Tables("DT_17U")) Is Nothing) Then
                MyBase.Tables.Add(New DT_17UDataTable(ds.Tables("DT_17U")))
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
    
End Class
