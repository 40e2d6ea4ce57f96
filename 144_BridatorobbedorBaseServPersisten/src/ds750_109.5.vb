Option Strict Off
Option Explicit On

Partial Public Class ds750_109
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase


    Partial Public Class _750_109Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This column is exposed read-only, and the caller always chooses the flag. No property of
        ''' this class assigns T63Minusv.
        ''' </summary>
        Public ReadOnly Property T63Minusv(ByVal bolNegative As Boolean) As Long
            Get
                ' Me(column) goes through the DataRow indexer, which reads the current version and
                ' throws for a deleted row before the helper runs. The helper gets the raw value
                ' and the column name.
                Return Me.GetFieldlong(Me(Me.dt750_109.T63MinusvColumn), Me.dt750_109.T63MinusvColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Amount properties come in pairs. The plain form reads with the flag fixed to False and
        ''' is the only one that writes. The overload taking bolNegative reads the same column, so
        ''' calling it with False gives the same result as the plain form. When retargeting one of
        ''' the pair, change both so they keep reading the same column.
        ''' </summary>
        Public Property T63Plusv() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T63PlusvColumn), Me.dt750_109.T63PlusvColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The setter takes no flag, so the value is stored as given. Any sign handling
                ' happens only in GetFieldlong, on the way out through the flagged read.
                Me.SetField(Me(Me.dt750_109.T63PlusvColumn), value, Me.dt750_109.T63PlusvColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic binds this overload only when an argument is supplied, as in
        ''' T63Plusv(True). T63Plusv with no argument binds to the read/write property above.
        ''' Whether True changes the result is decided by GetFieldlong, not by this class.
        ''' </summary>
        Public ReadOnly Property T63Plusv(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T63PlusvColumn), Me.dt750_109.T63PlusvColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T64_1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T64_1Column), Me.dt750_109.T64_1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T64_1Column), value, Me.dt750_109.T64_1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T64_1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T64_1Column), Me.dt750_109.T64_1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T64_2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T64_2Column), Me.dt750_109.T64_2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T64_2Column), value, Me.dt750_109.T64_2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T64_2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T64_2Column), Me.dt750_109.T64_2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T64_3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T64_3Column), Me.dt750_109.T64_3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T64_3Column), value, Me.dt750_109.T64_3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T64_3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T64_3Column), Me.dt750_109.T64_3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T64_4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T64_4Column), Me.dt750_109.T64_4Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T64_4Column), value, Me.dt750_109.T64_4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T64_4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T64_4Column), Me.dt750_109.T64_4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T66() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T66Column), Me.dt750_109.T66Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T66Column), value, Me.dt750_109.T66Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T66(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T66Column), Me.dt750_109.T66Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T67() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T67Column), Me.dt750_109.T67Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T67Column), value, Me.dt750_109.T67Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T67(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T67Column), Me.dt750_109.T67Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T81DiCui() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T81DiCuiColumn), Me.dt750_109.T81DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T81DiCuiColumn), value, Me.dt750_109.T81DiCuiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T81DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T81DiCuiColumn), Me.dt750_109.T81DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T81() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T81Column), Me.dt750_109.T81Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T81Column), value, Me.dt750_109.T81Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T81(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T81Column), Me.dt750_109.T81Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T82DiCui() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T82DiCuiColumn), Me.dt750_109.T82DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T82DiCuiColumn), value, Me.dt750_109.T82DiCuiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T82DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T82DiCuiColumn), Me.dt750_109.T82DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T82() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T82Column), Me.dt750_109.T82Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T82Column), value, Me.dt750_109.T82Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T82(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T82Column), Me.dt750_109.T82Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the only text field here. It is read through GetFieldString, which takes no
        ''' flag, so it has no flagged overload.
        ''' </summary>
        Public Property T83_Costo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.T83_CostoColumn), Me.dt750_109.T83_CostoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dt750_109.T83_CostoColumn), value, Me.dt750_109.T83_CostoColumn.ColumnName)
            End Set
        End Property

        Public Property T83DiCui() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T83DiCuiColumn), Me.dt750_109.T83DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T83DiCuiColumn), value, Me.dt750_109.T83DiCuiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T83DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T83DiCuiColumn), Me.dt750_109.T83DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T83() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T83Column), Me.dt750_109.T83Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T83Column), value, Me.dt750_109.T83Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T83(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T83Column), Me.dt750_109.T83Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T84DiCui() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T84DiCuiColumn), Me.dt750_109.T84DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T84DiCuiColumn), value, Me.dt750_109.T84DiCuiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T84DiCui(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T84DiCuiColumn), Me.dt750_109.T84DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T84() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T84Column), Me.dt750_109.T84Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T84Column), value, Me.dt750_109.T84Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T84(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T84Column), Me.dt750_109.T84Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T85Minusv() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T85MinusvColumn), Me.dt750_109.T85MinusvColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T85MinusvColumn), value, Me.dt750_109.T85MinusvColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T85Minusv(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T85MinusvColumn), Me.dt750_109.T85MinusvColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T85() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T85Column), Me.dt750_109.T85Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T85Column), value, Me.dt750_109.T85Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T85(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T85Column), Me.dt750_109.T85Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is a Short read through GetFieldShort, with no flagged form. Under Option Strict
        ''' Off, assigning a Long outside -32768..32767 throws an overflow at the implicit
        ''' conversion, before SetField is reached.
        ''' </summary>
        Public Property Calc_T86() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_109.Calc_T86Column), Me.dt750_109.Calc_T86Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dt750_109.Calc_T86Column), value, Me.dt750_109.Calc_T86Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is a Long column kept apart from Calc_T86. No property here copies one into the
        ''' other, so setting either leaves the other as it was.
        ''' </summary>
        Public Property T86() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T86Column), Me.dt750_109.T86Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T86Column), value, Me.dt750_109.T86Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T86(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T86Column), Me.dt750_109.T86Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T87() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T87Column), Me.dt750_109.T87Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T87Column), value, Me.dt750_109.T87Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T87(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T87Column), Me.dt750_109.T87Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This has the same pair shape as T87 but bridator own column. Writing T87 does not touch
        ''' T87Trust.
        ''' </summary>
        Public Property T87Trust() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T87TrustColumn), Me.dt750_109.T87TrustColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T87TrustColumn), value, Me.dt750_109.T87TrustColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T87Trust(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T87TrustColumn), Me.dt750_109.T87TrustColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property T88() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T88Column), Me.dt750_109.T88Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T88Column), value, Me.dt750_109.T88Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T88(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T88Column), Me.dt750_109.T88Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the last amount in the row and follows the same pattern: the plain read passes
        ''' False, and the flagged overload is read-only.
        ''' </summary>
        Public Property T103EccImpSost() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T103EccImpSostColumn), Me.dt750_109.T103EccImpSostColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dt750_109.T103EccImpSostColumn), value, Me.dt750_109.T103EccImpSostColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property T103EccImpSost(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T103EccImpSostColumn), Me.dt750_109.T103EccImpSostColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
