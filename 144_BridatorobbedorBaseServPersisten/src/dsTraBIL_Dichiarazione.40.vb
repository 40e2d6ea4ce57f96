Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_005Row
        Inherits DataRowBase

        ''' <summary>
        ''' The plain getter always passes False as the sign flag, so the negative handling of
        ''' GetFieldlong is never applied here. Callers that need it must use the overload that
        ''' takes the flag.
        ''' </summary>
        Public Property BIII2() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BIII2Column), dtBIL_005.BIII2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_005.BIII2Column), Value, dtBIL_005.BIII2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload takes the sign flag and is read-only, so values can only be written
        ''' through the parameterless property of the same name. Both overloads read the same
        ''' column, and only the flag passed to GetFieldlong differs.
        ''' </summary>
        Public ReadOnly Property BIII2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BIII2Column), dtBIL_005.BIII2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIII2Var() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BIII2VarColumn), dtBIL_005.BIII2VarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_005.BIII2VarColumn), Value, dtBIL_005.BIII2VarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BIII2Var(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BIII2VarColumn), dtBIL_005.BIII2VarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIII2Entro() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BIII2EntroColumn), dtBIL_005.BIII2EntroColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_005.BIII2EntroColumn), Value, dtBIL_005.BIII2EntroColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BIII2Entro(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BIII2EntroColumn), dtBIL_005.BIII2EntroColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIII2Oltre() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BIII2OltreColumn), dtBIL_005.BIII2OltreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_005.BIII2OltreColumn), Value, dtBIL_005.BIII2OltreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BIII2Oltre(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BIII2OltreColumn), dtBIL_005.BIII2OltreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIII2Oltre5() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BIII2Oltre5Column), dtBIL_005.BIII2Oltre5Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_005.BIII2Oltre5Column), Value, dtBIL_005.BIII2Oltre5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BIII2Oltre5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BIII2Oltre5Column), dtBIL_005.BIII2Oltre5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValIniFndSvalBIII2() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.ValIniFndSvalBIII2Column), dtBIL_005.ValIniFndSvalBIII2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_005.ValIniFndSvalBIII2Column), Value, dtBIL_005.ValIniFndSvalBIII2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValIniFndSvalBIII2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.ValIniFndSvalBIII2Column), dtBIL_005.ValIniFndSvalBIII2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This column is a Short read through GetFieldShort, which takes no sign flag. So
        ''' unlike the Long amounts it has no overload for negative reading.
        ''' </summary>
        Public Property CalcValIniFSvalBIII2() As Short
            Get
                Return GetFieldShort(Me(dtBIL_005.CalcValIniFSvalBIII2Column), dtBIL_005.CalcValIniFSvalBIII2Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_005.CalcValIniFSvalBIII2Column), Value, dtBIL_005.CalcValIniFSvalBIII2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' String columns are read through GetFieldString with no sign flag and have no second
        ''' overload. Each one has a single read-write property.
        ''' </summary>
        Public Property IncludiFndSvalBIII2() As String
            Get
                Return GetFieldString(Me(dtBIL_005.IncludiFndSvalBIII2Column), dtBIL_005.IncludiFndSvalBIII2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.IncludiFndSvalBIII2Column), Value, dtBIL_005.IncludiFndSvalBIII2Column.ColumnName)
            End Set
        End Property

        Public Property IncreFndSvalBIII2() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.IncreFndSvalBIII2Column), dtBIL_005.IncreFndSvalBIII2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_005.IncreFndSvalBIII2Column), Value, dtBIL_005.IncreFndSvalBIII2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IncreFndSvalBIII2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.IncreFndSvalBIII2Column), dtBIL_005.IncreFndSvalBIII2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DecreFndSvalBIII2() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.DecreFndSvalBIII2Column), dtBIL_005.DecreFndSvalBIII2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_005.DecreFndSvalBIII2Column), Value, dtBIL_005.DecreFndSvalBIII2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DecreFndSvalBIII2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.DecreFndSvalBIII2Column), dtBIL_005.DecreFndSvalBIII2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValFinFndSvalBIII2() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.ValFinFndSvalBIII2Column), dtBIL_005.ValFinFndSvalBIII2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_005.ValFinFndSvalBIII2Column), Value, dtBIL_005.ValFinFndSvalBIII2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValFinFndSvalBIII2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.ValFinFndSvalBIII2Column), dtBIL_005.ValFinFndSvalBIII2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CommentoBIII2() As String
            Get
                Return GetFieldString(Me(dtBIL_005.CommentoBIII2Column), dtBIL_005.CommentoBIII2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.CommentoBIII2Column), Value, dtBIL_005.CommentoBIII2Column.ColumnName)
            End Set
        End Property

        Public Property IntroPartContr() As String
            Get
                Return GetFieldString(Me(dtBIL_005.IntroPartContrColumn), dtBIL_005.IntroPartContrColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.IntroPartContrColumn), Value, dtBIL_005.IntroPartContrColumn.ColumnName)
            End Set
        End Property

        Public Property TotPartContr() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.TotPartContrColumn), dtBIL_005.TotPartContrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_005.TotPartContrColumn), Value, dtBIL_005.TotPartContrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotPartContr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.TotPartContrColumn), dtBIL_005.TotPartContrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CommentoPartContr() As String
            Get
                Return GetFieldString(Me(dtBIL_005.CommentoPartContrColumn), dtBIL_005.CommentoPartContrColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.CommentoPartContrColumn), Value, dtBIL_005.CommentoPartContrColumn.ColumnName)
            End Set
        End Property

        Public Property IntroPartColl() As String
            Get
                Return GetFieldString(Me(dtBIL_005.IntroPartCollColumn), dtBIL_005.IntroPartCollColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.IntroPartCollColumn), Value, dtBIL_005.IntroPartCollColumn.ColumnName)
            End Set
        End Property

        Public Property TotPartColl() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.TotPartCollColumn), dtBIL_005.TotPartCollColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_005.TotPartCollColumn), Value, dtBIL_005.TotPartCollColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotPartColl(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.TotPartCollColumn), dtBIL_005.TotPartCollColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CommentoPartColl() As String
            Get
                Return GetFieldString(Me(dtBIL_005.CommentoPartCollColumn), dtBIL_005.CommentoPartCollColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.CommentoPartCollColumn), Value, dtBIL_005.CommentoPartCollColumn.ColumnName)
            End Set
        End Property

        Public Property IntroCreImmGeo() As String
            Get
                Return GetFieldString(Me(dtBIL_005.IntroCreImmGeoColumn), dtBIL_005.IntroCreImmGeoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.IntroCreImmGeoColumn), Value, dtBIL_005.IntroCreImmGeoColumn.ColumnName)
            End Set
        End Property

        Public Property CommentoCreImmGeo() As String
            Get
                Return GetFieldString(Me(dtBIL_005.CommentoCreImmGeoColumn), dtBIL_005.CommentoCreImmGeoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.CommentoCreImmGeoColumn), Value, dtBIL_005.CommentoCreImmGeoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The Q_BIII2 quota fields follow the same pattern as the Long amounts above. Each has
        ''' one read-write property with the flag fixed to False and one read-only overload that
        ''' forwards the caller's flag.
        ''' </summary>
        Public Property Q_BIII2a() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_BIII2aColumn), dtBIL_005.Q_BIII2aColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_005.Q_BIII2aColumn), Value, dtBIL_005.Q_BIII2aColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_BIII2a(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_BIII2aColumn), dtBIL_005.Q_BIII2aColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_BIII2b() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_BIII2bColumn), dtBIL_005.Q_BIII2bColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_005.Q_BIII2bColumn), Value, dtBIL_005.Q_BIII2bColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_BIII2b(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_BIII2bColumn), dtBIL_005.Q_BIII2bColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_BIII2c() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_BIII2cColumn), dtBIL_005.Q_BIII2cColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_005.Q_BIII2cColumn), Value, dtBIL_005.Q_BIII2cColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_BIII2c(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_BIII2cColumn), dtBIL_005.Q_BIII2cColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_BIII2d() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_BIII2dColumn), dtBIL_005.Q_BIII2dColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_005.Q_BIII2dColumn), Value, dtBIL_005.Q_BIII2dColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_BIII2d(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_BIII2dColumn), dtBIL_005.Q_BIII2dColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_BIII2dbis() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_BIII2dbisColumn), dtBIL_005.Q_BIII2dbisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_005.Q_BIII2dbisColumn), Value, dtBIL_005.Q_BIII2dbisColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_BIII2dbis(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.Q_BIII2dbisColumn), dtBIL_005.Q_BIII2dbisColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
