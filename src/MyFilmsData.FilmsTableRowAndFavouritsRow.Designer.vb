Partial Public Class MyFilmsData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class FilmsTableRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parental() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.ParentalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Parental' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.ParentalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Auto() As String
            Get
                Try 
                    Return CType(Me(Me.tableFilmsTable.AutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Auto' in table 'FilmsTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFilmsTable.AutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFilmPathNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.FilmPathColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFilmPathNull()
            Me(Me.tableFilmsTable.FilmPathColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFilmPath2Null() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.FilmPath2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFilmPath2Null()
            Me(Me.tableFilmsTable.FilmPath2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFilmSubsNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.FilmSubsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFilmSubsNull()
            Me(Me.tableFilmsTable.FilmSubsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFilmSubs2Null() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.FilmSubs2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFilmSubs2Null()
            Me(Me.tableFilmsTable.FilmSubs2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPicturePathNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.PicturePathColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPicturePathNull()
            Me(Me.tableFilmsTable.PicturePathColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGenreNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.GenreColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGenreNull()
            Me(Me.tableFilmsTable.GenreColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGoldNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.GoldColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGoldNull()
            Me(Me.tableFilmsTable.GoldColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlotNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.PlotColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlotNull()
            Me(Me.tableFilmsTable.PlotColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRec1Null() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.Rec1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRec1Null()
            Me(Me.tableFilmsTable.Rec1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRec2Null() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.Rec2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRec2Null()
            Me(Me.tableFilmsTable.Rec2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRec3Null() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.Rec3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRec3Null()
            Me(Me.tableFilmsTable.Rec3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRec4Null() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.Rec4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRec4Null()
            Me(Me.tableFilmsTable.Rec4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRec5Null() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.Rec5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRec5Null()
            Me(Me.tableFilmsTable.Rec5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecTxt1Null() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.RecTxt1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecTxt1Null()
            Me(Me.tableFilmsTable.RecTxt1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecTxt2Null() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.RecTxt2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecTxt2Null()
            Me(Me.tableFilmsTable.RecTxt2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecTxt3Null() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.RecTxt3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecTxt3Null()
            Me(Me.tableFilmsTable.RecTxt3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecTxt4Null() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.RecTxt4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecTxt4Null()
            Me(Me.tableFilmsTable.RecTxt4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecTxt5Null() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.RecTxt5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecTxt5Null()
            Me(Me.tableFilmsTable.RecTxt5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserRatingNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.UserRatingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserRatingNull()
            Me(Me.tableFilmsTable.UserRatingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserCommentNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.UserCommentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserCommentNull()
            Me(Me.tableFilmsTable.UserCommentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTrailerLinkNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.TrailerLinkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTrailerLinkNull()
            Me(Me.tableFilmsTable.TrailerLinkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCastNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.CastColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCastNull()
            Me(Me.tableFilmsTable.CastColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTimeNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.TimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTimeNull()
            Me(Me.tableFilmsTable.TimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDirectorNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.DirectorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDirectorNull()
            Me(Me.tableFilmsTable.DirectorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.CountryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCountryNull()
            Me(Me.tableFilmsTable.CountryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBoxOfficeNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.BoxOfficeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBoxOfficeNull()
            Me(Me.tableFilmsTable.BoxOfficeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCriticsNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.CriticsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCriticsNull()
            Me(Me.tableFilmsTable.CriticsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUsersNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.UsersColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUsersNull()
            Me(Me.tableFilmsTable.UsersColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParentalNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.ParentalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParentalNull()
            Me(Me.tableFilmsTable.ParentalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_AutoNull() As Boolean
            Return Me.IsNull(Me.tableFilmsTable.AutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_AutoNull()
            Me(Me.tableFilmsTable.AutoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class FavouritsRow
        Inherits Global.System.Data.DataRow
        
        Private tableFavourits As FavouritsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFavourits = CType(Me.Table,FavouritsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FilmName() As String
            Get
                Return CType(Me(Me.tableFavourits.FilmNameColumn),String)
            End Get
            Set
                Me(Me.tableFavourits.FilmNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FilmPath() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.FilmPathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FilmPath' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.FilmPathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FilmPath2() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.FilmPath2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FilmPath2' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.FilmPath2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FilmSubs() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.FilmSubsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FilmSubs' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.FilmSubsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FilmSubs2() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.FilmSubs2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FilmSubs2' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.FilmSubs2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PicturePath() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.PicturePathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PicturePath' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.PicturePathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Genre() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.GenreColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Genre' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.GenreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gold() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.GoldColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gold' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.GoldColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Plot() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.PlotColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Plot' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.PlotColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rec1() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.Rec1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rec1' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.Rec1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rec2() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.Rec2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rec2' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.Rec2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rec3() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.Rec3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rec3' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.Rec3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rec4() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.Rec4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rec4' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.Rec4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rec5() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.Rec5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rec5' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.Rec5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecTxt1() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.RecTxt1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecTxt1' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.RecTxt1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecTxt2() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.RecTxt2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecTxt2' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.RecTxt2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecTxt3() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.RecTxt3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecTxt3' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.RecTxt3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecTxt4() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.RecTxt4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecTxt4' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.RecTxt4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecTxt5() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.RecTxt5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecTxt5' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.RecTxt5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserRating() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.UserRatingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserRating' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.UserRatingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserComment() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.UserCommentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserComment' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.UserCommentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TrailerLink() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.TrailerLinkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TrailerLink' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.TrailerLinkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property [Cast]() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.CastColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cast' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.CastColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Time() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.TimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Time' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.TimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Director() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.DirectorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Director' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.DirectorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Country() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.CountryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Country' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.CountryColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
