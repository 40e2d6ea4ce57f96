Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_005Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each amount has two members: this read/write property and a read-only overload taking
        ''' bolNegative. The parameterless getter passes False, so FILLER58 and FILLER58(False)
        ''' return the same value. When editing either getter, keep both on the same column and
        ''' arguments.
        ''' </summary>
        Public Property FILLER58() As Long
            Get
                ' The DataRow indexer reads the cell before GetFieldlong runs. On a deleted row
                ' the getter therefore throws DeletedRowInaccessibleException from ADO.NET itself,
                ' whatever GetFieldlong does with the value. The column name comes from the same
                ' column object as the cell, so the two stay in step if the column is renamed.
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER58Column), Me.dtBIL_005.FILLER58Column.ColumnName, False)
            End Get
            Set
                ' The current cell value is read first and passed to SetField along with the new
                ' value. Writing therefore also needs a readable row: a deleted row throws here
                ' before SetField is reached. The cell is looked up by the DataColumn object, not
                ' by name, so the lookup does not depend on name spelling or case.
                Me.SetField(Me(Me.dtBIL_005.FILLER58Column), value, Me.dtBIL_005.FILLER58Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Only reads take the flag. This overload has no setter, so every write goes through the
        ''' plain property with no bolNegative argument.
        ''' </summary>
        Public ReadOnly Property FILLER58(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER58Column), Me.dtBIL_005.FILLER58Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' FILLER59 through FILLER75 repeat the FILLER58 pattern exactly. Each pair must reference
        ''' bridator own column in all three places: getter, setter and overload. A copied line that
        ''' still names the previous column compiles and silently reads or writes the wrong cell.
        ''' </summary>
        Public Property FILLER59() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER59Column), Me.dtBIL_005.FILLER59Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER59Column), value, Me.dtBIL_005.FILLER59Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER59(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER59Column), Me.dtBIL_005.FILLER59Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER60() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER60Column), Me.dtBIL_005.FILLER60Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER60Column), value, Me.dtBIL_005.FILLER60Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER60(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER60Column), Me.dtBIL_005.FILLER60Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER61() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER61Column), Me.dtBIL_005.FILLER61Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER61Column), value, Me.dtBIL_005.FILLER61Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER61(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER61Column), Me.dtBIL_005.FILLER61Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER62() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER62Column), Me.dtBIL_005.FILLER62Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER62Column), value, Me.dtBIL_005.FILLER62Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER62(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER62Column), Me.dtBIL_005.FILLER62Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER63() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER63Column), Me.dtBIL_005.FILLER63Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER63Column), value, Me.dtBIL_005.FILLER63Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER63(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER63Column), Me.dtBIL_005.FILLER63Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER64() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER64Column), Me.dtBIL_005.FILLER64Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER64Column), value, Me.dtBIL_005.FILLER64Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER64(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER64Column), Me.dtBIL_005.FILLER64Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER65() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER65Column), Me.dtBIL_005.FILLER65Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER65Column), value, Me.dtBIL_005.FILLER65Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER65(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER65Column), Me.dtBIL_005.FILLER65Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER66() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER66Column), Me.dtBIL_005.FILLER66Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER66Column), value, Me.dtBIL_005.FILLER66Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER66(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER66Column), Me.dtBIL_005.FILLER66Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER67() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER67Column), Me.dtBIL_005.FILLER67Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER67Column), value, Me.dtBIL_005.FILLER67Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER67(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER67Column), Me.dtBIL_005.FILLER67Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER68() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER68Column), Me.dtBIL_005.FILLER68Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER68Column), value, Me.dtBIL_005.FILLER68Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER68(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER68Column), Me.dtBIL_005.FILLER68Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER69() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER69Column), Me.dtBIL_005.FILLER69Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER69Column), value, Me.dtBIL_005.FILLER69Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER69(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER69Column), Me.dtBIL_005.FILLER69Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER70() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER70Column), Me.dtBIL_005.FILLER70Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER70Column), value, Me.dtBIL_005.FILLER70Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER70(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER70Column), Me.dtBIL_005.FILLER70Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER71() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER71Column), Me.dtBIL_005.FILLER71Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER71Column), value, Me.dtBIL_005.FILLER71Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER71(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER71Column), Me.dtBIL_005.FILLER71Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER72() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER72Column), Me.dtBIL_005.FILLER72Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER72Column), value, Me.dtBIL_005.FILLER72Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER72(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER72Column), Me.dtBIL_005.FILLER72Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER73() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER73Column), Me.dtBIL_005.FILLER73Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER73Column), value, Me.dtBIL_005.FILLER73Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER73(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER73Column), Me.dtBIL_005.FILLER73Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER74() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER74Column), Me.dtBIL_005.FILLER74Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER74Column), value, Me.dtBIL_005.FILLER74Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER74(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER74Column), Me.dtBIL_005.FILLER74Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER75() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER75Column), Me.dtBIL_005.FILLER75Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.FILLER75Column), value, Me.dtBIL_005.FILLER75Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FILLER75(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER75Column), Me.dtBIL_005.FILLER75Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The totals ValAttTot, OneriTot, AmmTot, AmmoTot and RettiTot use the same pairing as the
        ''' filler fields. The parameterless getter passes False, and the bolNegative overload is
        ''' read-only.
        ''' </summary>
        Public Property ValAttTot() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.ValAttTotColumn), Me.dtBIL_005.ValAttTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.ValAttTotColumn), value, Me.dtBIL_005.ValAttTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValAttTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.ValAttTotColumn), Me.dtBIL_005.ValAttTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OneriTot() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.OneriTotColumn), Me.dtBIL_005.OneriTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.OneriTotColumn), value, Me.dtBIL_005.OneriTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property OneriTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.OneriTotColumn), Me.dtBIL_005.OneriTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmTot() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.AmmTotColumn), Me.dtBIL_005.AmmTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.AmmTotColumn), value, Me.dtBIL_005.AmmTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.AmmTotColumn), Me.dtBIL_005.AmmTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' AmmoTot and AmmTot are bound to different columns despite their near-identical names.
        ''' Mixing up the two names still compiles and targets the other column, so check the column
        ''' reference when editing either property.
        ''' </summary>
        Public Property AmmoTot() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.AmmoTotColumn), Me.dtBIL_005.AmmoTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.AmmoTotColumn), value, Me.dtBIL_005.AmmoTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.AmmoTotColumn), Me.dtBIL_005.AmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RettiTot() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.RettiTotColumn), Me.dtBIL_005.RettiTotColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_005.RettiTotColumn), value, Me.dtBIL_005.RettiTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RettiTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.RettiTotColumn), Me.dtBIL_005.RettiTotColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class
