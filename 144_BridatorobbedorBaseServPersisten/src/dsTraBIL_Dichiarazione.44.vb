Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    Partial Public Class _BIL_005Row
        Inherits DataRowBase

        ''' <summary>
        ''' The caller's bolNegative is passed unchanged to GetFieldlong. This is the only place the
        ''' flag differs from the parameterless form.
        ''' </summary>
        Public ReadOnly Property CII5Oltre5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5Oltre5Column), dtBIL_005.CII5Oltre5Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each figure follows the same pattern. The parameterless property always passes False, so
        ''' CII5bis returns the same value as CII5bis(False). Keep that pairing when editing either
        ''' form, or the two forms will return different values for the same column.
        ''' </summary>
        Public Property CII5bis() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5bisColumn), dtBIL_005.CII5bisColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The getter and setter must name the same column object. A slip to a neighbouring
                ' column, such as CII5bisVarColumn, would compile and silently read or write the
                ' wrong figure.
                Me.SetField(Me(Me.dtBIL_005.CII5bisColumn), value, dtBIL_005.CII5bisColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Only the parameterless form has a setter. Writes to this column go through CII5bis, and
        ''' this overload only reads.
        ''' </summary>
        Public ReadOnly Property CII5bis(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5bisColumn), dtBIL_005.CII5bisColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CII5bisVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5bisVarColumn), dtBIL_005.CII5bisVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.CII5bisVarColumn), value, dtBIL_005.CII5bisVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII5bisVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5bisVarColumn), dtBIL_005.CII5bisVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This figure and CII5bisEntroImp are Decimal and are read through GetFieldDec; every
        ''' other figure in the row is Long and is read through GetFieldlong. To change the type of
        ''' one of these columns, change the getter helper, the setter value type and the read-only
        ''' overload together, or the overloads will disagree.
        ''' </summary>
        Public Property CII5bisEntroCont() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_005.CII5bisEntroContColumn), dtBIL_005.CII5bisEntroContColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtBIL_005.CII5bisEntroContColumn), value, dtBIL_005.CII5bisEntroContColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII5bisEntroCont(ByVal bolNegative As Boolean) As Decimal
            Get
                ' Same rule as the Long figures, except that bolNegative goes to GetFieldDec, so
                ' the value comes back as Decimal.
                Return Me.GetFieldDec(Me(Me.dtBIL_005.CII5bisEntroContColumn), dtBIL_005.CII5bisEntroContColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CII5bisEntroImp() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_005.CII5bisEntroImpColumn), dtBIL_005.CII5bisEntroImpColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                Me.SetField(Me(Me.dtBIL_005.CII5bisEntroImpColumn), value, dtBIL_005.CII5bisEntroImpColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII5bisEntroImp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtBIL_005.CII5bisEntroImpColumn), dtBIL_005.CII5bisEntroImpColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The Entro, Oltre and Oltre5 columns are separate fields. Setting one does not update the
        ''' others or the CII5bis total, so any agreement between them must be kept by the caller.
        ''' </summary>
        Public Property CII5bisEntro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5bisEntroColumn), dtBIL_005.CII5bisEntroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.CII5bisEntroColumn), value, dtBIL_005.CII5bisEntroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII5bisEntro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5bisEntroColumn), dtBIL_005.CII5bisEntroColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CII5bisOltre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5bisOltreColumn), dtBIL_005.CII5bisOltreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.CII5bisOltreColumn), value, dtBIL_005.CII5bisOltreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII5bisOltre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5bisOltreColumn), dtBIL_005.CII5bisOltreColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CII5bisOltre5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5bisOltre5Column), dtBIL_005.CII5bisOltre5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.CII5bisOltre5Column), value, dtBIL_005.CII5bisOltre5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII5bisOltre5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5bisOltre5Column), dtBIL_005.CII5bisOltre5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CII5ter() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5terColumn), dtBIL_005.CII5terColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.CII5terColumn), value, dtBIL_005.CII5terColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII5ter(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5terColumn), dtBIL_005.CII5terColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CII5terVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5terVarColumn), dtBIL_005.CII5terVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.CII5terVarColumn), value, dtBIL_005.CII5terVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII5terVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5terVarColumn), dtBIL_005.CII5terVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' FILLER columns use the same Long getter and setter pair as the figures, so they are read
        ''' and written the same way, including the bolNegative overload.
        ''' </summary>
        Public Property FILLER01() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER01Column), dtBIL_005.FILLER01Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.FILLER01Column), value, dtBIL_005.FILLER01Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property FILLER01(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER01Column), dtBIL_005.FILLER01Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property FILLER02() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER02Column), dtBIL_005.FILLER02Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.FILLER02Column), value, dtBIL_005.FILLER02Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property FILLER02(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER02Column), dtBIL_005.FILLER02Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property FILLER03() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER03Column), dtBIL_005.FILLER03Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.FILLER03Column), value, dtBIL_005.FILLER03Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property FILLER03(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.FILLER03Column), dtBIL_005.FILLER03Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CII5quater() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5quaterColumn), dtBIL_005.CII5quaterColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.CII5quaterColumn), value, dtBIL_005.CII5quaterColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII5quater(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5quaterColumn), dtBIL_005.CII5quaterColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CII5quaterVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5quaterVarColumn), dtBIL_005.CII5quaterVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.CII5quaterVarColumn), value, dtBIL_005.CII5quaterVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII5quaterVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5quaterVarColumn), dtBIL_005.CII5quaterVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CII5quaterEntro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5quaterEntroColumn), dtBIL_005.CII5quaterEntroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.CII5quaterEntroColumn), value, dtBIL_005.CII5quaterEntroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII5quaterEntro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5quaterEntroColumn), dtBIL_005.CII5quaterEntroColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CII5quaterOltre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5quaterOltreColumn), dtBIL_005.CII5quaterOltreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.CII5quaterOltreColumn), value, dtBIL_005.CII5quaterOltreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII5quaterOltre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5quaterOltreColumn), dtBIL_005.CII5quaterOltreColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CII5quaterOltre5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5quaterOltre5Column), dtBIL_005.CII5quaterOltre5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.CII5quaterOltre5Column), value, dtBIL_005.CII5quaterOltre5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII5quaterOltre5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CII5quaterOltre5Column), dtBIL_005.CII5quaterOltre5Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' CII is written through bridator own column like every other figure. Setting the CII5
        ''' sub-figures does not change it, and setting it does not change them.
        ''' </summary>
        Public Property CII() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CIIColumn), dtBIL_005.CIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.CIIColumn), value, dtBIL_005.CIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CIIColumn), dtBIL_005.CIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The Var columns are stored values, not computed from the totals here. Writing CIIVar
        ''' leaves CII untouched.
        ''' </summary>
        Public Property CIIVar() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CIIVarColumn), dtBIL_005.CIIVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.CIIVarColumn), value, dtBIL_005.CIIVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CIIVar(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CIIVarColumn), dtBIL_005.CIIVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CIIEntro() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CIIEntroColumn), dtBIL_005.CIIEntroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.CIIEntroColumn), value, dtBIL_005.CIIEntroColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CIIEntro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CIIEntroColumn), dtBIL_005.CIIEntroColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CIIOltre() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CIIOltreColumn), dtBIL_005.CIIOltreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.CIIOltreColumn), value, dtBIL_005.CIIOltreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CIIOltre(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CIIOltreColumn), dtBIL_005.CIIOltreColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This property writes CIIOltre5Column. Keep the get and set on the same column, as every
        ''' other pair here does.
        ''' </summary>
        Public Property CIIOltre5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_005.CIIOltre5Column), dtBIL_005.CIIOltre5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_005.CIIOltre5Column), value, dtBIL_005.CIIOltre5Column.ColumnName)
            End Set
        End Property
    End Class

End Class
