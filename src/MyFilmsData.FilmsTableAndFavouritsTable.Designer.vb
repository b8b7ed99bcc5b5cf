Option Strict Off
Option Explicit On

Partial Public Class MyFilmsData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class FilmsTableDataTable
        Inherits Global.System.Data.DataTable
        
        Private columnFilmName As Global.System.Data.DataColumn
        
        Private columnFilmPath As Global.System.Data.DataColumn
        
        Private columnFilmPath2 As Global.System.Data.DataColumn
        
        Private columnFilmSubs As Global.System.Data.DataColumn
        
        Private columnFilmSubs2 As Global.System.Data.DataColumn
        
        Private columnPicturePath As Global.System.Data.DataColumn
        
        Private columnGenre As Global.System.Data.DataColumn
        
        Private columnGold As Global.System.Data.DataColumn
        
        Private columnPlot As Global.System.Data.DataColumn
        
        Private columnRec1 As Global.System.Data.DataColumn
        
        Private columnRec2 As Global.System.Data.DataColumn
        
        Private columnRec3 As Global.System.Data.DataColumn
        
        Private columnRec4 As Global.System.Data.DataColumn
        
        Private columnRec5 As Global.System.Data.DataColumn
        
        Private columnRecTxt1 As Global.System.Data.DataColumn
        
        Private columnRecTxt2 As Global.System.Data.DataColumn
        
        Private columnRecTxt3 As Global.System.Data.DataColumn
        
        Private columnRecTxt4 As Global.System.Data.DataColumn
        
        Private columnRecTxt5 As Global.System.Data.DataColumn
        
        Private columnUserRating As Global.System.Data.DataColumn
        
        Private columnUserComment As Global.System.Data.DataColumn
        
        Private columnTrailerLink As Global.System.Data.DataColumn
        
        Private columnCast As Global.System.Data.DataColumn
        
        Private columnTime As Global.System.Data.DataColumn
        
        Private columnDirector As Global.System.Data.DataColumn
        
        Private columnCountry As Global.System.Data.DataColumn
        
        Private columnBoxOffice As Global.System.Data.DataColumn
        
        Private columnCritics As Global.System.Data.DataColumn
        
        Private columnUsers As Global.System.Data.DataColumn
        
        Private columnParental As Global.System.Data.DataColumn
        
        Private columnAuto As Global.System.Data.DataColumn
        
        Public Event FilmsTableRowChanging As FilmsTableRowChangeEventHandler
        
        Public Event FilmsTableRowChanged As FilmsTableRowChangeEventHandler
        
        Public Event FilmsTableRowDeleting As FilmsTableRowChangeEventHandler
        
        Public Event FilmsTableRowDeleted As FilmsTableRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnFilmName = New Global.System.Data.DataColumn("FilmName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnFilmName)
            Me.columnFilmPath = New Global.System.Data.DataColumn("FilmPath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnFilmPath)
            Me.columnFilmPath2 = New Global.System.Data.DataColumn("FilmPath2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnFilmPath2)
            Me.columnFilmSubs = New Global.System.Data.DataColumn("FilmSubs", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnFilmSubs)
            Me.columnFilmSubs2 = New Global.System.Data.DataColumn("FilmSubs2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnFilmSubs2)
            Me.columnPicturePath = New Global.System.Data.DataColumn("PicturePath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPicturePath)
            Me.columnGenre = New Global.System.Data.DataColumn("Genre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnGenre)
            Me.columnGold = New Global.System.Data.DataColumn("Gold", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnGold)
            Me.columnPlot = New Global.System.Data.DataColumn("Plot", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPlot)
            Me.columnRec1 = New Global.System.Data.DataColumn("Rec1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnRec1)
            Me.columnRec2 = New Global.System.Data.DataColumn("Rec2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnRec2)
            Me.columnRec3 = New Global.System.Data.DataColumn("Rec3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnRec3)
            Me.columnRec4 = New Global.System.Data.DataColumn("Rec4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnRec4)
            Me.columnRec5 = New Global.System.Data.DataColumn("Rec5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnRec5)
            Me.columnRecTxt1 = New Global.System.Data.DataColumn("RecTxt1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnRecTxt1)
            Me.columnRecTxt2 = New Global.System.Data.DataColumn("RecTxt2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnRecTxt2)
            Me.columnRecTxt3 = New Global.System.Data.DataColumn("RecTxt3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnRecTxt3)
            Me.columnRecTxt4 = New Global.System.Data.DataColumn("RecTxt4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnRecTxt4)
            Me.columnRecTxt5 = New Global.System.Data.DataColumn("RecTxt5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnRecTxt5)
            Me.columnUserRating = New Global.System.Data.DataColumn("UserRating", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnUserRating)
            Me.columnUserComment = New Global.System.Data.DataColumn("UserComment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnUserComment)
            Me.columnTrailerLink = New Global.System.Data.DataColumn("TrailerLink", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTrailerLink)
            Me.columnCast = New Global.System.Data.DataColumn("Cast", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCast)
            Me.columnTime = New Global.System.Data.DataColumn("Time", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTime)
            Me.columnDirector = New Global.System.Data.DataColumn("Director", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDirector)
            Me.columnCountry = New Global.System.Data.DataColumn("Country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCountry)
            Me.columnBoxOffice = New Global.System.Data.DataColumn("BoxOffice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnBoxOffice)
            Me.columnCritics = New Global.System.Data.DataColumn("Critics", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCritics)
            Me.columnUsers = New Global.System.Data.DataColumn("Users", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnUsers)
            Me.columnParental = New Global.System.Data.DataColumn("Parental", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnParental)
            Me.columnAuto = New Global.System.Data.DataColumn("Auto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnAuto.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "_Auto")
            Me.columnAuto.ExtendedProperties.Add("Generator_UserColumnName", "Auto")
            Me.Columns.Add(Me.columnAuto)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("FilmsKey", New Global.System.Data.DataColumn() {Me.columnFilmName}, true))
            Me.columnFilmName.AllowDBNull = false
            Me.columnFilmName.Unique = true
            Me.columnTrailerLink.DefaultValue = """"""
            Me.columnDirector.Caption = "Column1"
            Me.columnBoxOffice.Caption = "Column1"
            Me.columnCritics.Caption = "Column1"
            Me.columnUsers.Caption = "Column1"
            Me.columnAuto.DefaultValue = "TRUE"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFilmsTableRow() As FilmsTableRow
            Return CType(Me.NewRow,FilmsTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FilmsTableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FilmsTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent FilmsTableRowChanged(Me, New FilmsTableRowChangeEvent(CType(e.Row,FilmsTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent FilmsTableRowChanging(Me, New FilmsTableRowChangeEvent(CType(e.Row,FilmsTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent FilmsTableRowDeleted(Me, New FilmsTableRowChangeEvent(CType(e.Row,FilmsTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent FilmsTableRowDeleting(Me, New FilmsTableRowChangeEvent(CType(e.Row,FilmsTableRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFilmsTableRow(ByVal row As FilmsTableRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As MyFilmsData = New MyFilmsData()
            xs.Add(ds.GetSchemaSerializable)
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
            attribute2.FixedValue = "FilmsTableDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
        
        Private Sub FilmsTableDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.ParentalColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class FavouritsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnFilmName As Global.System.Data.DataColumn
        
        Private columnFilmPath As Global.System.Data.DataColumn
        
        Private columnFilmPath2 As Global.System.Data.DataColumn
        
        Private columnFilmSubs As Global.System.Data.DataColumn
        
        Private columnFilmSubs2 As Global.System.Data.DataColumn
        
        Private columnPicturePath As Global.System.Data.DataColumn
        
        Private columnGenre As Global.System.Data.DataColumn
        
        Private columnGold As Global.System.Data.DataColumn
        
        Private columnPlot As Global.System.Data.DataColumn
        
        Private columnRec1 As Global.System.Data.DataColumn
        
        Private columnRec2 As Global.System.Data.DataColumn
        
        Private columnRec3 As Global.System.Data.DataColumn
        
        Private columnRec4 As Global.System.Data.DataColumn
        
        Private columnRec5 As Global.System.Data.DataColumn
        
        Private columnRecTxt1 As Global.System.Data.DataColumn
        
        Private columnRecTxt2 As Global.System.Data.DataColumn
        
        Private columnRecTxt3 As Global.System.Data.DataColumn
        
        Private columnRecTxt4 As Global.System.Data.DataColumn
        
        Private columnRecTxt5 As Global.System.Data.DataColumn
        
        Private columnUserRating As Global.System.Data.DataColumn
        
        Private columnUserComment As Global.System.Data.DataColumn
        
        Private columnTrailerLink As Global.System.Data.DataColumn
        
        Private columnCast As Global.System.Data.DataColumn
        
        Private columnTime As Global.System.Data.DataColumn
        
        Private columnDirector As Global.System.Data.DataColumn
        
        Private columnCountry As Global.System.Data.DataColumn
        
        Private columnBoxOffice As Global.System.Data.DataColumn
        
        Private columnCritics As Global.System.Data.DataColumn
        
        Private columnUsers As Global.System.Data.DataColumn
        
        Private columnParental As Global.System.Data.DataColumn
        
        Private columnAuto As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Favourits"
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
        
        <Global.System.ComponentModel.Browsable(false),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As FavouritsRow
            Get
                Return CType(Me.Rows(index),FavouritsRow)
            End Get
        End Property
        
        Public Event FavouritsRowChanging As FavouritsRowChangeEventHandler
        
        Public Event FavouritsRowChanged As FavouritsRowChangeEventHandler
        
        Public Event FavouritsRowDeleting As FavouritsRowChangeEventHandler
        
        Public Event FavouritsRowDeleted As FavouritsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFavouritsRow(ByVal row As FavouritsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFavouritsRow(ByVal FilmName As String, ByVal FilmPath As String, ByVal FilmPath2 As String, ByVal FilmSubs As String, ByVal FilmSubs2 As String, ByVal PicturePath As String, ByVal Genre As String, ByVal Gold As String, ByVal Plot As String, ByVal Rec1 As String, ByVal Rec2 As String, ByVal Rec3 As String, ByVal Rec4 As String, ByVal Rec5 As String, ByVal RecTxt1 As String, ByVal RecTxt2 As String, ByVal RecTxt3 As String, ByVal RecTxt4 As String, ByVal RecTxt5 As String, ByVal UserRating As String, ByVal UserComment As String, ByVal TrailerLink As String, ByVal Cast As String, ByVal Time As String, ByVal Director As String, ByVal Country As String, ByVal BoxOffice As String, ByVal Critics As String, ByVal Users As String, ByVal Parental As String, ByVal _Auto As String) As FavouritsRow
            Dim rowFavouritsRow As FavouritsRow = CType(Me.NewRow,FavouritsRow)
            Dim columnValuesArray() As Object = New Object() {FilmName, FilmPath, FilmPath2, FilmSubs, FilmSubs2, PicturePath, Genre, Gold, Plot, Rec1, Rec2, Rec3, Rec4, Rec5, RecTxt1, RecTxt2, RecTxt3, RecTxt4, RecTxt5, UserRating, UserComment, TrailerLink, Cast, Time, Director, Country, BoxOffice, Critics, Users, Parental, _Auto}
            rowFavouritsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFavouritsRow)
            Return rowFavouritsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByFilmName(ByVal FilmName As String) As FavouritsRow
            Return CType(Me.Rows.Find(New Object() {FilmName}),FavouritsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FavouritsDataTable = CType(MyBase.Clone,FavouritsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FavouritsDataTable()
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
