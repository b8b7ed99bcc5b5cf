Partial Public Class MyFilmsData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ViewedDataTable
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
        
        Public Event ViewedRowChanging As ViewedRowChangeEventHandler
        
        Public Event ViewedRowChanged As ViewedRowChangeEventHandler
        
        Public Event ViewedRowDeleting As ViewedRowChangeEventHandler
        
        Public Event ViewedRowDeleted As ViewedRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnFilmName = New Global.System.Data.DataColumn("FilmName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFilmName)
            Me.columnFilmPath = New Global.System.Data.DataColumn("FilmPath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFilmPath)
            Me.columnFilmPath2 = New Global.System.Data.DataColumn("FilmPath2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFilmPath2)
            Me.columnFilmSubs = New Global.System.Data.DataColumn("FilmSubs", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFilmSubs)
            Me.columnFilmSubs2 = New Global.System.Data.DataColumn("FilmSubs2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFilmSubs2)
            Me.columnPicturePath = New Global.System.Data.DataColumn("PicturePath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPicturePath)
            Me.columnGenre = New Global.System.Data.DataColumn("Genre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGenre)
            Me.columnGold = New Global.System.Data.DataColumn("Gold", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGold)
            Me.columnPlot = New Global.System.Data.DataColumn("Plot", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlot)
            Me.columnRec1 = New Global.System.Data.DataColumn("Rec1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRec1)
            Me.columnRec2 = New Global.System.Data.DataColumn("Rec2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRec2)
            Me.columnRec3 = New Global.System.Data.DataColumn("Rec3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRec3)
            Me.columnRec4 = New Global.System.Data.DataColumn("Rec4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRec4)
            Me.columnRec5 = New Global.System.Data.DataColumn("Rec5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRec5)
            Me.columnRecTxt1 = New Global.System.Data.DataColumn("RecTxt1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecTxt1)
            Me.columnRecTxt2 = New Global.System.Data.DataColumn("RecTxt2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecTxt2)
            Me.columnRecTxt3 = New Global.System.Data.DataColumn("RecTxt3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecTxt3)
            Me.columnRecTxt4 = New Global.System.Data.DataColumn("RecTxt4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecTxt4)
            Me.columnRecTxt5 = New Global.System.Data.DataColumn("RecTxt5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecTxt5)
            Me.columnUserRating = New Global.System.Data.DataColumn("UserRating", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserRating)
            Me.columnUserComment = New Global.System.Data.DataColumn("UserComment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserComment)
            Me.columnTrailerLink = New Global.System.Data.DataColumn("TrailerLink", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrailerLink)
            Me.columnCast = New Global.System.Data.DataColumn("Cast", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCast)
            Me.columnTime = New Global.System.Data.DataColumn("Time", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTime)
            Me.columnDirector = New Global.System.Data.DataColumn("Director", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDirector)
            Me.columnCountry = New Global.System.Data.DataColumn("Country", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountry)
            Me.columnBoxOffice = New Global.System.Data.DataColumn("BoxOffice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBoxOffice)
            Me.columnCritics = New Global.System.Data.DataColumn("Critics", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCritics)
            Me.columnUsers = New Global.System.Data.DataColumn("Users", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsers)
            Me.columnParental = New Global.System.Data.DataColumn("Parental", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParental)
            Me.columnAuto = New Global.System.Data.DataColumn("Auto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnAuto.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "_Auto")
            Me.columnAuto.ExtendedProperties.Add("Generator_UserColumnName", "Auto")
            MyBase.Columns.Add(Me.columnAuto)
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
        Public Function NewViewedRow() As ViewedRow
            Return CType(Me.NewRow,ViewedRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViewedRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ViewedRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ViewedRowChanged(Me, New ViewedRowChangeEvent(CType(e.Row,ViewedRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ViewedRowChanging(Me, New ViewedRowChangeEvent(CType(e.Row,ViewedRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ViewedRowDeleted(Me, New ViewedRowChangeEvent(CType(e.Row,ViewedRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ViewedRowDeleting(Me, New ViewedRowChangeEvent(CType(e.Row,ViewedRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveViewedRow(ByVal row As ViewedRow)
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
            attribute2.FixedValue = "ViewedDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class FilmsTableRow
        Inherits Global.System.Data.DataRow
        
        Private tableFilmsTable As FilmsTableDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFilmsTable = CType(Me.Table,FilmsTableDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FilmName() As String
            Get
                Return CType(Me(Me.tableFilmsTable.FilmNameColumn),String)
            End Get
            Set
                Me(Me.tableFilmsTable.FilmNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FilmPath() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.FilmPathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FilmPath' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.FilmPathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FilmPath2() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.FilmPath2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FilmPath2' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.FilmPath2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FilmSubs() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.FilmSubsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FilmSubs' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.FilmSubsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FilmSubs2() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.FilmSubs2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FilmSubs2' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.FilmSubs2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PicturePath() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.PicturePathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PicturePath' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.PicturePathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Genre() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.GenreColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Genre' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.GenreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gold() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.GoldColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gold' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.GoldColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Plot() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.PlotColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Plot' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.PlotColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rec1() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.Rec1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rec1' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.Rec1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rec2() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.Rec2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rec2' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.Rec2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rec3() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.Rec3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rec3' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.Rec3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rec4() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.Rec4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rec4' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.Rec4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rec5() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.Rec5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rec5' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.Rec5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecTxt1() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.RecTxt1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecTxt1' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.RecTxt1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecTxt2() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.RecTxt2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecTxt2' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.RecTxt2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecTxt3() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.RecTxt3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecTxt3' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.RecTxt3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecTxt4() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.RecTxt4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecTxt4' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.RecTxt4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecTxt5() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.RecTxt5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecTxt5' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.RecTxt5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserRating() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.UserRatingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserRating' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.UserRatingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserComment() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.UserCommentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserComment' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.UserCommentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TrailerLink() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.TrailerLinkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TrailerLink' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.TrailerLinkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cast() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.CastColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cast' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.CastColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Time() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.TimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Time' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.TimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Director() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.DirectorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Director' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.DirectorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Country() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.CountryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Country' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.CountryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BoxOffice() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.BoxOfficeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BoxOffice' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.BoxOfficeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Critics() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.CriticsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Critics' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.CriticsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Users() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.UsersColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Users' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.UsersColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
