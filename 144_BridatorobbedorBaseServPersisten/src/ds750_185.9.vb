Partial Public Class ds750_185
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_185Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each accessor hands both the cell and the column's own name to the base row. When
        ''' copying one for a new field, change the column and the name together, or it will read
        ''' one field while naming another.
        ''' </summary>
        Public Property NaturaCessione_014() As String
            Get
                Return Me.GetFieldString(Me(dt750_185.NaturaCessione_014Column), dt750_185.NaturaCessione_014Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_185.NaturaCessione_014Column), value, dt750_185.NaturaCessione_014Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_015() As String
            Get
                Return Me.GetFieldString(Me(dt750_185.NaturaCessione_015Column), dt750_185.NaturaCessione_015Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_185.NaturaCessione_015Column), value, dt750_185.NaturaCessione_015Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_016() As String
            Get
                Return Me.GetFieldString(Me(dt750_185.NaturaCessione_016Column), dt750_185.NaturaCessione_016Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_185.NaturaCessione_016Column), value, dt750_185.NaturaCessione_016Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_017() As String
            Get
                Return Me.GetFieldString(Me(dt750_185.NaturaCessione_017Column), dt750_185.NaturaCessione_017Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_185.NaturaCessione_017Column), value, dt750_185.NaturaCessione_017Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_018() As String
            Get
                Return Me.GetFieldString(Me(dt750_185.NaturaCessione_018Column), dt750_185.NaturaCessione_018Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_185.NaturaCessione_018Column), value, dt750_185.NaturaCessione_018Column.ColumnName)
            End Set
        End Property

        Public Property NaturaCessione_019() As String
            Get
                Return Me.GetFieldString(Me(dt750_185.NaturaCessione_019Column), dt750_185.NaturaCessione_019Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dt750_185.NaturaCessione_019Column), value, dt750_185.NaturaCessione_019Column.ColumnName)
            End Set
        End Property

        Public Property ImpN17c40() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c40Column), dt750_185.ImpN17c40Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The value is stored exactly as given. The setter has no bolNegative counterpart,
                ' so the sign option exists only when reading.
                Me.SetField(Me(dt750_185.ImpN17c40Column), value, dt750_185.ImpN17c40Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload only reads. It passes bolNegative through to GetFieldlong, while the
        ''' parameterless form always passes False, so ImpN17c40(False) reads the same as
        ''' ImpN17c40().
        ''' </summary>
        Public ReadOnly Property ImpN17c40(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c40Column), dt750_185.ImpN17c40Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Uses the same overload pattern as ImpN17c40: the parameterless read fixes bolNegative to
        ''' False, and the parameterised read is read-only.
        ''' </summary>
        Public Property QuotaN17c40() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.QuotaN17c40Column), dt750_185.QuotaN17c40Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_185.QuotaN17c40Column), value, dt750_185.QuotaN17c40Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17c40(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.QuotaN17c40Column), dt750_185.QuotaN17c40Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17c41() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c41Column), dt750_185.ImpN17c41Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_185.ImpN17c41Column), value, dt750_185.ImpN17c41Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c41(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c41Column), dt750_185.ImpN17c41Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c41() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.QuotaN17c41Column), dt750_185.QuotaN17c41Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_185.QuotaN17c41Column), value, dt750_185.QuotaN17c41Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17c41(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.QuotaN17c41Column), dt750_185.QuotaN17c41Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpN17c42() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c42Column), dt750_185.ImpN17c42Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_185.ImpN17c42Column), value, dt750_185.ImpN17c42Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpN17c42(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.ImpN17c42Column), dt750_185.ImpN17c42Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c42() As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.QuotaN17c42Column), dt750_185.QuotaN17c42Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(dt750_185.QuotaN17c42Column), value, dt750_185.QuotaN17c42Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuotaN17c42(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(dt750_185.QuotaN17c42Column), dt750_185.QuotaN17c42Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' System fields are read through GetFieldInt, which takes no sign flag, unlike the Imp and
        ''' Quota amounts read through GetFieldlong.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me(dt750_185.Sys_IdentityColumn), dt750_185.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(Me(dt750_185.Sys_IdentityColumn), value, dt750_185.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is an Integer field, not Long. Values assigned here must fit Int32, while the
        ''' amount fields above accept the full Int64 range.
        ''' </summary>
        Public Property Sys_ProcessId() As Integer
            Get
                Return Me.GetFieldInt(Me(dt750_185.Sys_ProcessIdColumn), dt750_185.Sys_ProcessIdColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(Me(dt750_185.Sys_ProcessIdColumn), value, dt750_185.Sys_ProcessIdColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_UserNumber() As Integer
            Get
                Return Me.GetFieldInt(Me(dt750_185.Sys_UserNumberColumn), dt750_185.Sys_UserNumberColumn.ColumnName)
            End Get
            Set(ByVal value As Integer)
                Me.SetField(Me(dt750_185.Sys_UserNumberColumn), value, dt750_185.Sys_UserNumberColumn.ColumnName)
            End Set
        End Property

    End Class


End Class
