Namespace My.Resources

    ''' <summary>
    ''' The menu images held in Resources.resx; each is a blank placeholder picture.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("TextGrid.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function GetBitmap(ByVal name As String) As System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name), System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property _new() As System.Drawing.Bitmap
            Get
                Return GetBitmap("_new")
            End Get
        End Property

        Friend ReadOnly Property open() As System.Drawing.Bitmap
            Get
                Return GetBitmap("open")
            End Get
        End Property

        Friend ReadOnly Property save() As System.Drawing.Bitmap
            Get
                Return GetBitmap("save")
            End Get
        End Property

        Friend ReadOnly Property cog() As System.Drawing.Bitmap
            Get
                Return GetBitmap("cog")
            End Get
        End Property

        Friend ReadOnly Property close() As System.Drawing.Bitmap
            Get
                Return GetBitmap("close")
            End Get
        End Property

        Friend ReadOnly Property right_arrow() As System.Drawing.Bitmap
            Get
                Return GetBitmap("right_arrow")
            End Get
        End Property

        Friend ReadOnly Property color() As System.Drawing.Bitmap
            Get
                Return GetBitmap("color")
            End Get
        End Property

        Friend ReadOnly Property _exit() As System.Drawing.Bitmap
            Get
                Return GetBitmap("_exit")
            End Get
        End Property

        Friend ReadOnly Property undo() As System.Drawing.Bitmap
            Get
                Return GetBitmap("undo")
            End Get
        End Property

        Friend ReadOnly Property copy() As System.Drawing.Bitmap
            Get
                Return GetBitmap("copy")
            End Get
        End Property

        Friend ReadOnly Property Body_Font() As System.Drawing.Bitmap
            Get
                Return GetBitmap("Body_Font")
            End Get
        End Property

        Friend ReadOnly Property binoculars() As System.Drawing.Bitmap
            Get
                Return GetBitmap("binoculars")
            End Get
        End Property

        Friend ReadOnly Property replace() As System.Drawing.Bitmap
            Get
                Return GetBitmap("replace")
            End Get
        End Property

        Friend ReadOnly Property brush() As System.Drawing.Bitmap
            Get
                Return GetBitmap("brush")
            End Get
        End Property

        Friend ReadOnly Property up_arrow() As System.Drawing.Bitmap
            Get
                Return GetBitmap("up_arrow")
            End Get
        End Property

        Friend ReadOnly Property width() As System.Drawing.Bitmap
            Get
                Return GetBitmap("width")
            End Get
        End Property

        Friend ReadOnly Property filter() As System.Drawing.Bitmap
            Get
                Return GetBitmap("filter")
            End Get
        End Property

        Friend ReadOnly Property find() As System.Drawing.Bitmap
            Get
                Return GetBitmap("find")
            End Get
        End Property

        Friend ReadOnly Property folder() As System.Drawing.Bitmap
            Get
                Return GetBitmap("folder")
            End Get
        End Property

        Friend ReadOnly Property sort() As System.Drawing.Bitmap
            Get
                Return GetBitmap("sort")
            End Get
        End Property

        Friend ReadOnly Property row_delete() As System.Drawing.Bitmap
            Get
                Return GetBitmap("row_delete")
            End Get
        End Property

        Friend ReadOnly Property row_add() As System.Drawing.Bitmap
            Get
                Return GetBitmap("row_add")
            End Get
        End Property

        Friend ReadOnly Property sum1() As System.Drawing.Bitmap
            Get
                Return GetBitmap("sum1")
            End Get
        End Property

        Friend ReadOnly Property column_add() As System.Drawing.Bitmap
            Get
                Return GetBitmap("column_add")
            End Get
        End Property

        Friend ReadOnly Property column_delete() As System.Drawing.Bitmap
            Get
                Return GetBitmap("column_delete")
            End Get
        End Property

        Friend ReadOnly Property group() As System.Drawing.Bitmap
            Get
                Return GetBitmap("group")
            End Get
        End Property

        Friend ReadOnly Property data_table() As System.Drawing.Bitmap
            Get
                Return GetBitmap("data_table")
            End Get
        End Property

        Friend ReadOnly Property line_chart() As System.Drawing.Bitmap
            Get
                Return GetBitmap("line_chart")
            End Get
        End Property

        Friend ReadOnly Property pencil() As System.Drawing.Bitmap
            Get
                Return GetBitmap("pencil")
            End Get
        End Property

        Friend ReadOnly Property green() As System.Drawing.Bitmap
            Get
                Return GetBitmap("green")
            End Get
        End Property

        Friend ReadOnly Property orange() As System.Drawing.Bitmap
            Get
                Return GetBitmap("orange")
            End Get
        End Property

        Friend ReadOnly Property red() As System.Drawing.Bitmap
            Get
                Return GetBitmap("red")
            End Get
        End Property

        Friend ReadOnly Property blue() As System.Drawing.Bitmap
            Get
                Return GetBitmap("blue")
            End Get
        End Property

        Friend ReadOnly Property bold() As System.Drawing.Bitmap
            Get
                Return GetBitmap("bold")
            End Get
        End Property

        Friend ReadOnly Property info() As System.Drawing.Bitmap
            Get
                Return GetBitmap("info")
            End Get
        End Property

        Friend ReadOnly Property book() As System.Drawing.Bitmap
            Get
                Return GetBitmap("book")
            End Get
        End Property

    End Module

End Namespace
