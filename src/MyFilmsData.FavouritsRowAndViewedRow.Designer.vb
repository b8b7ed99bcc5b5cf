Option Strict Off
Option Explicit On

Partial Public Class MyFilmsData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class FavouritsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BoxOffice() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.BoxOfficeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BoxOffice' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.BoxOfficeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Critics() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.CriticsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Critics' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.CriticsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Users() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.UsersColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Users' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.UsersColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parental() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.ParentalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Parental' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.ParentalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Auto() As String
            Get
                Try 
                    Return CType(Me(Me.tableFavourits.AutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Auto' in table 'Favourits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFavourits.AutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFilmPathNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.FilmPathColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFilmPathNull()
            Me(Me.tableFavourits.FilmPathColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFilmPath2Null() As Boolean
            Return Me.IsNull(Me.tableFavourits.FilmPath2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFilmPath2Null()
            Me(Me.tableFavourits.FilmPath2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFilmSubsNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.FilmSubsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFilmSubsNull()
            Me(Me.tableFavourits.FilmSubsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFilmSubs2Null() As Boolean
            Return Me.IsNull(Me.tableFavourits.FilmSubs2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFilmSubs2Null()
            Me(Me.tableFavourits.FilmSubs2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPicturePathNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.PicturePathColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPicturePathNull()
            Me(Me.tableFavourits.PicturePathColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGenreNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.GenreColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGenreNull()
            Me(Me.tableFavourits.GenreColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGoldNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.GoldColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGoldNull()
            Me(Me.tableFavourits.GoldColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlotNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.PlotColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlotNull()
            Me(Me.tableFavourits.PlotColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRec1Null() As Boolean
            Return Me.IsNull(Me.tableFavourits.Rec1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRec1Null()
            Me(Me.tableFavourits.Rec1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRec2Null() As Boolean
            Return Me.IsNull(Me.tableFavourits.Rec2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRec2Null()
            Me(Me.tableFavourits.Rec2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRec3Null() As Boolean
            Return Me.IsNull(Me.tableFavourits.Rec3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRec3Null()
            Me(Me.tableFavourits.Rec3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRec4Null() As Boolean
            Return Me.IsNull(Me.tableFavourits.Rec4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRec4Null()
            Me(Me.tableFavourits.Rec4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRec5Null() As Boolean
            Return Me.IsNull(Me.tableFavourits.Rec5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRec5Null()
            Me(Me.tableFavourits.Rec5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecTxt1Null() As Boolean
            Return Me.IsNull(Me.tableFavourits.RecTxt1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecTxt1Null()
            Me(Me.tableFavourits.RecTxt1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecTxt2Null() As Boolean
            Return Me.IsNull(Me.tableFavourits.RecTxt2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecTxt2Null()
            Me(Me.tableFavourits.RecTxt2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecTxt3Null() As Boolean
            Return Me.IsNull(Me.tableFavourits.RecTxt3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecTxt3Null()
            Me(Me.tableFavourits.RecTxt3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecTxt4Null() As Boolean
            Return Me.IsNull(Me.tableFavourits.RecTxt4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecTxt4Null()
            Me(Me.tableFavourits.RecTxt4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecTxt5Null() As Boolean
            Return Me.IsNull(Me.tableFavourits.RecTxt5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecTxt5Null()
            Me(Me.tableFavourits.RecTxt5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserRatingNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.UserRatingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserRatingNull()
            Me(Me.tableFavourits.UserRatingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserCommentNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.UserCommentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserCommentNull()
            Me(Me.tableFavourits.UserCommentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTrailerLinkNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.TrailerLinkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTrailerLinkNull()
            Me(Me.tableFavourits.TrailerLinkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCastNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.CastColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCastNull()
            Me(Me.tableFavourits.CastColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTimeNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.TimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTimeNull()
            Me(Me.tableFavourits.TimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDirectorNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.DirectorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDirectorNull()
            Me(Me.tableFavourits.DirectorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.CountryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCountryNull()
            Me(Me.tableFavourits.CountryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBoxOfficeNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.BoxOfficeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBoxOfficeNull()
            Me(Me.tableFavourits.BoxOfficeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCriticsNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.CriticsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCriticsNull()
            Me(Me.tableFavourits.CriticsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUsersNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.UsersColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUsersNull()
            Me(Me.tableFavourits.UsersColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParentalNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.ParentalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParentalNull()
            Me(Me.tableFavourits.ParentalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_AutoNull() As Boolean
            Return Me.IsNull(Me.tableFavourits.AutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_AutoNull()
            Me(Me.tableFavourits.AutoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ViewedRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewed As ViewedDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableViewed = CType(Me.Table,ViewedDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FilmName() As String
            Get
                Return CType(Me(Me.tableViewed.FilmNameColumn),String)
            End Get
            Set
                Me(Me.tableViewed.FilmNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FilmPath() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.FilmPathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FilmPath' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.FilmPathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FilmPath2() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.FilmPath2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FilmPath2' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.FilmPath2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FilmSubs() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.FilmSubsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FilmSubs' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.FilmSubsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FilmSubs2() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.FilmSubs2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FilmSubs2' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.FilmSubs2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PicturePath() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.PicturePathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PicturePath' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.PicturePathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Genre() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.GenreColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Genre' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.GenreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gold() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.GoldColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gold' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.GoldColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Plot() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.PlotColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Plot' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.PlotColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rec1() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.Rec1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rec1' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.Rec1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rec2() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.Rec2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rec2' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.Rec2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rec3() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.Rec3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rec3' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.Rec3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rec4() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.Rec4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rec4' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.Rec4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rec5() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.Rec5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rec5' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.Rec5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecTxt1() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.RecTxt1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecTxt1' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.RecTxt1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecTxt2() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.RecTxt2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecTxt2' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.RecTxt2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecTxt3() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.RecTxt3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecTxt3' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.RecTxt3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecTxt4() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.RecTxt4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecTxt4' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.RecTxt4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecTxt5() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.RecTxt5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecTxt5' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.RecTxt5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserRating() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.UserRatingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserRating' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.UserRatingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserComment() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.UserCommentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserComment' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.UserCommentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TrailerLink() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.TrailerLinkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TrailerLink' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.TrailerLinkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cast() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewed.CastColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cast' in table 'Viewed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewed.CastColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
