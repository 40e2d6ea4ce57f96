Partial Public Class ds750_355
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    Partial Public Class _750_355Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Codes and amounts come in pairs sharing a suffix (79, 80, 81, 82, 85, 86, 89, 99), but
        ''' each is bridator own column, so setting a code never changes the matching amount or the
        ''' reverse.
        ''' </summary>
        Public Property F55_VarDimCod79() As String
            Get
                ' The cell and the column name passed to the base helper both come from the same
                ' column object, so they cannot disagree, and renaming the column needs no change
                ' here.
                Return MyBase.GetFieldString(Me(Me.dt750_355.F55_VarDimCod79Column), Me.dt750_355.F55_VarDimCod79Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F55_VarDimCod79Column), value, Me.dt750_355.F55_VarDimCod79Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The plain getter always passes False as the sign flag, so it returns the amount without
        ''' the optional negative form that the overload below can request.
        ''' </summary>
        Public Property F55_VarDimVal79() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal79Column), Me.dt750_355.F55_VarDimVal79Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Writes take the value as given, and no sign flag applies, so the stored amount
                ' is whatever the caller hands over. A value read with the flag set to True and
                ' written back is stored in that read form.
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_VarDimVal79Column), value, Me.dt750_355.F55_VarDimVal79Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is a read-only overload with the same name that hands the caller's flag to
        ''' GetFieldlong unchanged. Passing False gives the same result as the plain getter. There
        ''' is no setter taking the flag, so writes go through the parameterless property.
        ''' </summary>
        Public ReadOnly Property F55_VarDimVal79(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal79Column), Me.dt750_355.F55_VarDimVal79Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod80() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F55_VarDimCod80Column), Me.dt750_355.F55_VarDimCod80Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F55_VarDimCod80Column), value, Me.dt750_355.F55_VarDimCod80Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal80() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal80Column), Me.dt750_355.F55_VarDimVal80Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_VarDimVal80Column), value, Me.dt750_355.F55_VarDimVal80Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal80(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal80Column), Me.dt750_355.F55_VarDimVal80Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod81() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F55_VarDimCod81Column), Me.dt750_355.F55_VarDimCod81Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F55_VarDimCod81Column), value, Me.dt750_355.F55_VarDimCod81Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal81() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal81Column), Me.dt750_355.F55_VarDimVal81Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_VarDimVal81Column), value, Me.dt750_355.F55_VarDimVal81Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal81(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal81Column), Me.dt750_355.F55_VarDimVal81Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod82() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F55_VarDimCod82Column), Me.dt750_355.F55_VarDimCod82Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F55_VarDimCod82Column), value, Me.dt750_355.F55_VarDimCod82Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal82() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal82Column), Me.dt750_355.F55_VarDimVal82Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_VarDimVal82Column), value, Me.dt750_355.F55_VarDimVal82Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal82(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal82Column), Me.dt750_355.F55_VarDimVal82Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod85() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F55_VarDimCod85Column), Me.dt750_355.F55_VarDimCod85Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F55_VarDimCod85Column), value, Me.dt750_355.F55_VarDimCod85Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal85() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal85Column), Me.dt750_355.F55_VarDimVal85Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_VarDimVal85Column), value, Me.dt750_355.F55_VarDimVal85Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal85(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal85Column), Me.dt750_355.F55_VarDimVal85Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod86() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F55_VarDimCod86Column), Me.dt750_355.F55_VarDimCod86Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F55_VarDimCod86Column), value, Me.dt750_355.F55_VarDimCod86Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal86() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal86Column), Me.dt750_355.F55_VarDimVal86Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_VarDimVal86Column), value, Me.dt750_355.F55_VarDimVal86Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal86(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal86Column), Me.dt750_355.F55_VarDimVal86Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod89() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F55_VarDimCod89Column), Me.dt750_355.F55_VarDimCod89Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F55_VarDimCod89Column), value, Me.dt750_355.F55_VarDimCod89Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal89() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal89Column), Me.dt750_355.F55_VarDimVal89Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_VarDimVal89Column), value, Me.dt750_355.F55_VarDimVal89Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal89(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal89Column), Me.dt750_355.F55_VarDimVal89Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F55_VarDimCod99() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_355.F55_VarDimCod99Column), Me.dt750_355.F55_VarDimCod99Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Of String)(Me(Me.dt750_355.F55_VarDimCod99Column), value, Me.dt750_355.F55_VarDimCod99Column.ColumnName)
            End Set
        End Property

        Public Property F55_VarDimVal99() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal99Column), Me.dt750_355.F55_VarDimVal99Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_VarDimVal99Column), value, Me.dt750_355.F55_VarDimVal99Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_VarDimVal99(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_VarDimVal99Column), Me.dt750_355.F55_VarDimVal99Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This total is a separate column from the coded amounts above. Nothing in this row
        ''' recomputes it when an amount changes, so a caller that edits an amount must set the
        ''' total itself.
        ''' </summary>
        Public Property F55_AltreVarDimTOT() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_AltreVarDimTOTColumn), Me.dt750_355.F55_AltreVarDimTOTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F55_AltreVarDimTOTColumn), value, Me.dt750_355.F55_AltreVarDimTOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F55_AltreVarDimTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F55_AltreVarDimTOTColumn), Me.dt750_355.F55_AltreVarDimTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is stored independently of the F55 amounts and their total. Setting any of those
        ''' leaves this value as it was.
        ''' </summary>
        Public Property F56_VarDimTOT() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F56_VarDimTOTColumn), Me.dt750_355.F56_VarDimTOTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F56_VarDimTOTColumn), value, Me.dt750_355.F56_VarDimTOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F56_VarDimTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F56_VarDimTOTColumn), Me.dt750_355.F56_VarDimTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is a stored figure, not a sum computed on read. Changing the columns it sums does
        ''' not update it.
        ''' </summary>
        Public Property F57_SommaAlg() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F57_SommaAlgColumn), Me.dt750_355.F57_SommaAlgColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F57_SommaAlgColumn), value, Me.dt750_355.F57_SommaAlgColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F57_SommaAlg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F57_SommaAlgColumn), Me.dt750_355.F57_SommaAlgColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This column and F58_ReddPart_TOT are separate. Setting this one does not change the
        ''' total, so both must be written when the figure changes.
        ''' </summary>
        Public Property F58_ReddPart_c3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F58_ReddPart_c3Column), Me.dt750_355.F58_ReddPart_c3Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F58_ReddPart_c3Column), value, Me.dt750_355.F58_ReddPart_c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F58_ReddPart_c3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F58_ReddPart_c3Column), Me.dt750_355.F58_ReddPart_c3Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The total is not derived from F58_ReddPart_c3 here. Reading it returns only what was
        ''' last stored in bridator own column.
        ''' </summary>
        Public Property F58_ReddPart_TOT() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F58_ReddPart_TOTColumn), Me.dt750_355.F58_ReddPart_TOTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F58_ReddPart_TOTColumn), value, Me.dt750_355.F58_ReddPart_TOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F58_ReddPart_TOT(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F58_ReddPart_TOTColumn), Me.dt750_355.F58_ReddPart_TOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Losses are read through the same GetFieldlong path as income. With the flag set to
        ''' False, the amount comes back as GetFieldlong gives it, with no sign change made in this
        ''' property.
        ''' </summary>
        Public Property F59_PerdPart_TOT() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F59_PerdPart_TOTColumn), Me.dt750_355.F59_PerdPart_TOTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F59_PerdPart_TOTColumn), value, Me.dt750_355.F59_PerdPart_TOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F59_PerdPart_TOT(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F59_PerdPart_TOTColumn), Me.dt750_355.F59_PerdPart_TOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' F60_PerditeNoComp and F60_ReddLordo_c2 share a prefix but are separate columns. Writing
        ''' one never touches the other.
        ''' </summary>
        Public Property F60_PerditeNoComp() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F60_PerditeNoCompColumn), Me.dt750_355.F60_PerditeNoCompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F60_PerditeNoCompColumn), value, Me.dt750_355.F60_PerditeNoCompColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F60_PerditeNoComp(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F60_PerditeNoCompColumn), Me.dt750_355.F60_PerditeNoCompColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property F60_ReddLordo_c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F60_ReddLordo_c2Column), Me.dt750_355.F60_ReddLordo_c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F60_ReddLordo_c2Column), value, Me.dt750_355.F60_ReddLordo_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property F60_ReddLordo_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F60_ReddLordo_c2Column), Me.dt750_355.F60_ReddLordo_c2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Only the plain getter and setter exist for this column, so every read through this row
        ''' passes False as the sign flag.
        ''' </summary>
        Public Property F61_ErogLib_c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_355.F61_ErogLib_c2Column), Me.dt750_355.F61_ErogLib_c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Of Long)(Me(Me.dt750_355.F61_ErogLib_c2Column), value, Me.dt750_355.F61_ErogLib_c2Column.ColumnName)
            End Set
        End Property

    End Class

End Class
