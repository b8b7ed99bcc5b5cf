'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("MyFilmsData"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class MyFilmsData
    Inherits Global.System.Data.DataSet
    
    Private tableFilmsTable As FilmsTableDataTable
    
    Private tableFavourits As FavouritsDataTable
    
    Private tableViewed As ViewedDataTable
    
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
            If (Not (ds.Tables("FilmsTable")) Is Nothing) Then
                MyBase.Tables.Add(New FilmsTableDataTable(ds.Tables("FilmsTable")))
            End If
            If (Not (ds.Tables("Favourits")) Is Nothing) Then
                MyBase.Tables.Add(New FavouritsDataTable(ds.Tables("Favourits")))
            End If
            If (Not (ds.Tables("Viewed")) Is Nothing) Then
                MyBase.Tables.Add(New ViewedDataTable(ds.Tables("Viewed")))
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
    Public ReadOnly Property FilmsTable() As FilmsTableDataTable
        Get
            Return Me.tableFilmsTable
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Favourits() As FavouritsDataTable
        Get
            Return Me.tableFavourits
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Viewed() As ViewedDataTable
        Get
            Return Me.tableViewed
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
        Dim cln As MyFilmsData = CType(MyBase.Clone,MyFilmsData)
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
            If (Not (ds.Tables("FilmsTable")) Is Nothing) Then
                MyBase.Tables.Add(New FilmsTableDataTable(ds.Tables("FilmsTable")))
            End If
            If (Not (ds.Tables("Favourits")) Is Nothing) Then
                MyBase.Tables.Add(New FavouritsDataTable(ds.Tables("Favourits")))
            End If
            If (Not (ds.Tables("Viewed")) Is Nothing) Then
                MyBase.Tables.Add(New ViewedDataTable(ds.Tables("Viewed")))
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
        Me.tableFilmsTable = CType(MyBase.Tables("FilmsTable"),FilmsTableDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFilmsTable) Is Nothing) Then
                Me.tableFilmsTable.InitVars
            End If
        End If
        Me.tableFavourits = CType(MyBase.Tables("Favourits"),FavouritsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFavourits) Is Nothing) Then
                Me.tableFavourits.InitVars
            End If
        End If
        Me.tableViewed = CType(MyBase.Tables("Viewed"),ViewedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableViewed) Is Nothing) Then
                Me.tableViewed.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "MyFilmsData"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/MyFilmsData.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableFilmsTable = New FilmsTableDataTable()
        MyBase.Tables.Add(Me.tableFilmsTable)
        Me.tableFavourits = New FavouritsDataTable()
        MyBase.Tables.Add(Me.tableFavourits)
        Me.tableViewed = New ViewedDataTable()
        MyBase.Tables.Add(Me.tableViewed)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFilmsTable() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFavourits() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeViewed() As Boolean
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
        Dim ds As MyFilmsData = New MyFilmsData()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class FilmsTableDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "FilmsTable"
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
        Public ReadOnly Property FilmNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFilmName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FilmPathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFilmPath
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FilmPath2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFilmPath2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FilmSubsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFilmSubs
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FilmSubs2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFilmSubs2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PicturePathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPicturePath
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GenreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGenre
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GoldColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGold
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PlotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlot
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Rec1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRec1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Rec2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRec2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Rec3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRec3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Rec4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRec4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Rec5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRec5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecTxt1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecTxt1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecTxt2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecTxt2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecTxt3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecTxt3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecTxt4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecTxt4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecTxt5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecTxt5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserRatingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserRating
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserCommentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserComment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TrailerLinkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrailerLink
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CastColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCast
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DirectorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDirector
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BoxOfficeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBoxOffice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CriticsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCritics
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UsersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUsers
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParentalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParental
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AutoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAuto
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As FilmsTableRow
            Get
                Return CType(Me.Rows(index),FilmsTableRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFilmsTableRow(ByVal row As FilmsTableRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFilmsTableRow(ByVal FilmName As String, ByVal FilmPath As String, ByVal FilmPath2 As String, ByVal FilmSubs As String, ByVal FilmSubs2 As String, ByVal PicturePath As String, ByVal Genre As String, ByVal Gold As String, ByVal Plot As String, ByVal Rec1 As String, ByVal Rec2 As String, ByVal Rec3 As String, ByVal Rec4 As String, ByVal Rec5 As String, ByVal RecTxt1 As String, ByVal RecTxt2 As String, ByVal RecTxt3 As String, ByVal RecTxt4 As String, ByVal RecTxt5 As String, ByVal UserRating As String, ByVal UserComment As String, ByVal TrailerLink As String, ByVal Cast As String, ByVal Time As String, ByVal Director As String, ByVal Country As String, ByVal BoxOffice As String, ByVal Critics As String, ByVal Users As String, ByVal Parental As String, ByVal _Auto As String) As FilmsTableRow
            Dim rowFilmsTableRow As FilmsTableRow = CType(Me.NewRow,FilmsTableRow)
            Dim columnValuesArray() As Object = New Object() {FilmName, FilmPath, FilmPath2, FilmSubs, FilmSubs2, PicturePath, Genre, Gold, Plot, Rec1, Rec2, Rec3, Rec4, Rec5, RecTxt1, RecTxt2, RecTxt3, RecTxt4, RecTxt5, UserRating, UserComment, TrailerLink, Cast, Time, Director, Country, BoxOffice, Critics, Users, Parental, _Auto}
            rowFilmsTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFilmsTableRow)
            Return rowFilmsTableRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByFilmName(ByVal FilmName As String) As FilmsTableRow
            Return CType(Me.Rows.Find(New Object() {FilmName}),FilmsTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FilmsTableDataTable = CType(MyBase.Clone,FilmsTableDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FilmsTableDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnFilmName = MyBase.Columns("FilmName")
            Me.columnFilmPath = MyBase.Columns("FilmPath")
            Me.columnFilmPath2 = MyBase.Columns("FilmPath2")
            Me.columnFilmSubs = MyBase.Columns("FilmSubs")
            Me.columnFilmSubs2 = MyBase.Columns("FilmSubs2")
            Me.columnPicturePath = MyBase.Columns("PicturePath")
            Me.columnGenre = MyBase.Columns("Genre")
            Me.columnGold = MyBase.Columns("Gold")
            Me.columnPlot = MyBase.Columns("Plot")
            Me.columnRec1 = MyBase.Columns("Rec1")
            Me.columnRec2 = MyBase.Columns("Rec2")
            Me.columnRec3 = MyBase.Columns("Rec3")
            Me.columnRec4 = MyBase.Columns("Rec4")
            Me.columnRec5 = MyBase.Columns("Rec5")
            Me.columnRecTxt1 = MyBase.Columns("RecTxt1")
            Me.columnRecTxt2 = MyBase.Columns("RecTxt2")
            Me.columnRecTxt3 = MyBase.Columns("RecTxt3")
            Me.columnRecTxt4 = MyBase.Columns("RecTxt4")
            Me.columnRecTxt5 = MyBase.Columns("RecTxt5")
            Me.columnUserRating = MyBase.Columns("UserRating")
            Me.columnUserComment = MyBase.Columns("UserComment")
            Me.columnTrailerLink = MyBase.Columns("TrailerLink")
            Me.columnCast = MyBase.Columns("Cast")
            Me.columnTime = MyBase.Columns("Time")
            Me.columnDirector = MyBase.Columns("Director")
            Me.columnCountry = MyBase.Columns("Country")
            Me.columnBoxOffice = MyBase.Columns("BoxOffice")
            Me.columnCritics = MyBase.Columns("Critics")
            Me.columnUsers = MyBase.Columns("Users")
            Me.columnParental = MyBase.Columns("Parental")
            Me.columnAuto = MyBase.Columns("Auto")
        End Sub
        
    End Class
    
End Class
