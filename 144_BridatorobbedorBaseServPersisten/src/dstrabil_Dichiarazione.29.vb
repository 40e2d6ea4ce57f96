Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' The getter always passes False for bolNegative. A caller that needs the other reading
        ''' must use the overload that takes the flag. The setter writes the one column that both
        ''' forms read.
        ''' </summary>
        Public Property BIAltreVar As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BIAltreVarColumn), Me.dtBIL_005.BIAltreVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.BIAltreVarColumn), value, Me.dtBIL_005.BIAltreVarColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is an overload of BIAltreVar on the same column. The plain getter is this call with
        ''' bolNegative fixed to False, so the two reads differ only in how GetFieldlong treats that
        ''' flag. A caller selects this form by passing an argument, e.g. row.BIAltreVar(True). It
        ''' has no setter, so writes always go through the plain property.
        ''' </summary>
        Public ReadOnly Property BIAltreVar(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BIAltreVarColumn), Me.dtBIL_005.BIAltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' BITotVar is read and written independently of BIAltreVar and the other amounts. Nothing
        ''' in this class keeps the total in step with bridator parts, so code that changes a part has to
        ''' set the total itself.
        ''' </summary>
        Public Property BITotVar As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BITotVarColumn), Me.dtBIL_005.BITotVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.BITotVarColumn), value, Me.dtBIL_005.BITotVarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BITotVar(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BITotVarColumn), Me.dtBIL_005.BITotVarColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BICosto As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BICostoColumn), Me.dtBIL_005.BICostoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.BICostoColumn), value, Me.dtBIL_005.BICostoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BICosto(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BICostoColumn), Me.dtBIL_005.BICostoColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' BIRivalTot, BIAmmoTot and BISvalTot follow the same pattern as BICosto: a plain Long
        ''' property plus a read-only overload taking the flag, all on one column each.
        ''' </summary>
        Public Property BIRivalTot As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BIRivalTotColumn), Me.dtBIL_005.BIRivalTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.BIRivalTotColumn), value, Me.dtBIL_005.BIRivalTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BIRivalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BIRivalTotColumn), Me.dtBIL_005.BIRivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BIAmmoTot As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BIAmmoTotColumn), Me.dtBIL_005.BIAmmoTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.BIAmmoTotColumn), value, Me.dtBIL_005.BIAmmoTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BIAmmoTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BIAmmoTotColumn), Me.dtBIL_005.BIAmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BISvalTot As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BISvalTotColumn), Me.dtBIL_005.BISvalTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.BISvalTotColumn), value, Me.dtBIL_005.BISvalTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BISvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.BISvalTotColumn), Me.dtBIL_005.BISvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' IncludiRival is a text column read through GetFieldString. Unlike the amounts, it has
        ''' neither a sign-flag overload nor a Long range.
        ''' </summary>
        Public Property IncludiRival As String
            Get
                Return GetFieldString(Me(Me.dtBIL_005.IncludiRivalColumn), Me.dtBIL_005.IncludiRivalColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_005.IncludiRivalColumn), value, Me.dtBIL_005.IncludiRivalColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The BI1 detail block starts here. ValIni, Incre, Decre, Ammo, Arro and ValFin are each a
        ''' Long column with a sign-flag overload. These properties do no arithmetic between them,
        ''' so keeping ValFinBI1Dett consistent with the other values is up to the caller.
        ''' </summary>
        Public Property ValIniBI1Dett As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.ValIniBI1DettColumn), Me.dtBIL_005.ValIniBI1DettColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.ValIniBI1DettColumn), value, Me.dtBIL_005.ValIniBI1DettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValIniBI1Dett(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.ValIniBI1DettColumn), Me.dtBIL_005.ValIniBI1DettColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This Int16 column is read through GetFieldShort and has no sign-flag overload. A Long
        ''' outside -32768 to 32767 cannot reach SetField through this setter, because the
        ''' conversion to Int16 fails first. For example, 40000 fails while 1 passes.
        ''' </summary>
        Public Property CalcValIniBI1D As System.Int16
            Get
                Return GetFieldShort(Me(Me.dtBIL_005.CalcValIniBI1DColumn), Me.dtBIL_005.CalcValIniBI1DColumn.ColumnName)
            End Get
            Set(ByVal value As System.Int16)
                SetField(Me(Me.dtBIL_005.CalcValIniBI1DColumn), value, Me.dtBIL_005.CalcValIniBI1DColumn.ColumnName)
            End Set
        End Property

        Public Property IncreBI1Dett As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.IncreBI1DettColumn), Me.dtBIL_005.IncreBI1DettColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.IncreBI1DettColumn), value, Me.dtBIL_005.IncreBI1DettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IncreBI1Dett(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.IncreBI1DettColumn), Me.dtBIL_005.IncreBI1DettColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DecreBI1Dett As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.DecreBI1DettColumn), Me.dtBIL_005.DecreBI1DettColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.DecreBI1DettColumn), value, Me.dtBIL_005.DecreBI1DettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DecreBI1Dett(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.DecreBI1DettColumn), Me.dtBIL_005.DecreBI1DettColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoBI1Dett As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.AmmoBI1DettColumn), Me.dtBIL_005.AmmoBI1DettColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.AmmoBI1DettColumn), value, Me.dtBIL_005.AmmoBI1DettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoBI1Dett(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.AmmoBI1DettColumn), Me.dtBIL_005.AmmoBI1DettColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ArroBI1Dett is a Long like the other amounts. Bridator sign-flag overload is passed through
        ''' to GetFieldlong unchanged, in the same way as for the rest of the block.
        ''' </summary>
        Public Property ArroBI1Dett As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.ArroBI1DettColumn), Me.dtBIL_005.ArroBI1DettColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.ArroBI1DettColumn), value, Me.dtBIL_005.ArroBI1DettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ArroBI1Dett(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.ArroBI1DettColumn), Me.dtBIL_005.ArroBI1DettColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValFinBI1Dett As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.ValFinBI1DettColumn), Me.dtBIL_005.ValFinBI1DettColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.ValFinBI1DettColumn), value, Me.dtBIL_005.ValFinBI1DettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValFinBI1Dett(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.ValFinBI1DettColumn), Me.dtBIL_005.ValFinBI1DettColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q_ValFinBI1Dett has bridator own column, apart from ValFinBI1Dett. Setting either one leaves
        ''' the other unchanged.
        ''' </summary>
        Public Property Q_ValFinBI1Dett As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.Q_ValFinBI1DettColumn), Me.dtBIL_005.Q_ValFinBI1DettColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.Q_ValFinBI1DettColumn), value, Me.dtBIL_005.Q_ValFinBI1DettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_ValFinBI1Dett(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.Q_ValFinBI1DettColumn), Me.dtBIL_005.Q_ValFinBI1DettColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' IncludiBI1Dett is a text column with the same access pattern as IncludiRival. It belongs
        ''' to the BI1 block only; the BI2 block has no matching column.
        ''' </summary>
        Public Property IncludiBI1Dett As String
            Get
                Return GetFieldString(Me(Me.dtBIL_005.IncludiBI1DettColumn), Me.dtBIL_005.IncludiBI1DettColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(Me.dtBIL_005.IncludiBI1DettColumn), value, Me.dtBIL_005.IncludiBI1DettColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The BI2 detail block mirrors BI1 with one difference in columns: bridator Int16 column is
        ''' FlagValIniBI2D rather than CalcValIniBI1D, and it has no Q_ value. When copying a block,
        ''' every dtBIL_005 column reference has to be renamed, or the code will read or write the
        ''' other block's column.
        ''' </summary>
        Public Property ValIniBI2Dett As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.ValIniBI2DettColumn), Me.dtBIL_005.ValIniBI2DettColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.ValIniBI2DettColumn), value, Me.dtBIL_005.ValIniBI2DettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValIniBI2Dett(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.ValIniBI2DettColumn), Me.dtBIL_005.ValIniBI2DettColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' FlagValIniBI2D is an Int16 read through GetFieldShort, the same as CalcValIniBI1D. The
        ''' two sit in separate columns, so each block's value must be set on bridator own property.
        ''' </summary>
        Public Property FlagValIniBI2D As System.Int16
            Get
                Return GetFieldShort(Me(Me.dtBIL_005.FlagValIniBI2DColumn), Me.dtBIL_005.FlagValIniBI2DColumn.ColumnName)
            End Get
            Set(ByVal value As System.Int16)
                SetField(Me(Me.dtBIL_005.FlagValIniBI2DColumn), value, Me.dtBIL_005.FlagValIniBI2DColumn.ColumnName)
            End Set
        End Property

        Public Property IncreBI2Dett As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.IncreBI2DettColumn), Me.dtBIL_005.IncreBI2DettColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.IncreBI2DettColumn), value, Me.dtBIL_005.IncreBI2DettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IncreBI2Dett(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.IncreBI2DettColumn), Me.dtBIL_005.IncreBI2DettColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DecreBI2Dett As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.DecreBI2DettColumn), Me.dtBIL_005.DecreBI2DettColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.DecreBI2DettColumn), value, Me.dtBIL_005.DecreBI2DettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DecreBI2Dett(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.DecreBI2DettColumn), Me.dtBIL_005.DecreBI2DettColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AmmoBI2Dett As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.AmmoBI2DettColumn), Me.dtBIL_005.AmmoBI2DettColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.AmmoBI2DettColumn), value, Me.dtBIL_005.AmmoBI2DettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AmmoBI2Dett(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.AmmoBI2DettColumn), Me.dtBIL_005.AmmoBI2DettColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ArroBI2Dett As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.ArroBI2DettColumn), Me.dtBIL_005.ArroBI2DettColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.ArroBI2DettColumn), value, Me.dtBIL_005.ArroBI2DettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ArroBI2Dett(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.ArroBI2DettColumn), Me.dtBIL_005.ArroBI2DettColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValFinBI2Dett As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.ValFinBI2DettColumn), Me.dtBIL_005.ValFinBI2DettColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(Me.dtBIL_005.ValFinBI2DettColumn), value, Me.dtBIL_005.ValFinBI2DettColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ValFinBI2Dett(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.ValFinBI2DettColumn), Me.dtBIL_005.ValFinBI2DettColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
