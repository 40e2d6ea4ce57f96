Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    Partial Public Class _BIL_005Row
        Inherits DataRowBase

        ''' <summary>
        ''' This column is read-only here. Unlike BIITotVar and the other amounts, it has no
        ''' parameterless form and no setter, so this class offers no way to write it.
        ''' </summary>
        Public ReadOnly Property BII5TotVar(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BII5TotVarColumn), dtBIL_005.BII5TotVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The parameterless getter passes False as the flag, so BII5Costo and BII5Costo(False)
        ''' always return the same value. Every amount pair below follows the same rule.
        ''' </summary>
        Public Property BII5Costo() As Int64
            Get
                ' Both the current cell value and the column name go to the base method. Renaming
                ' the column in the table changes the name the base receives as well.
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BII5CostoColumn), dtBIL_005.BII5CostoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                ' The setter takes no flag, so a value is written exactly as given whichever form
                ' is later used to read it. Passing a Decimal or Double outside the Int64 range
                ' raises OverflowException in the conversion before SetField is called.
                MyBase.SetField(MyBase.Item(dtBIL_005.BII5CostoColumn), value, dtBIL_005.BII5CostoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' VB picks the overload by argument count. BII5Costo(True) reaches this read-only form and
        ''' BII5Costo reaches the read-write one. Assigning to BII5Costo(True) does not compile,
        ''' because only the parameterless form has a setter.
        ''' </summary>
        Public ReadOnly Property BII5Costo(bolNegative As Boolean) As Int64
            Get
                ' The flag is handed to GetFieldlong unchanged, so whatever that method does with
                ' it applies alike to every flagged amount in this class.
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BII5CostoColumn), dtBIL_005.BII5CostoColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BII5RivalTot() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BII5RivalTotColumn), dtBIL_005.BII5RivalTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BII5RivalTotColumn), value, dtBIL_005.BII5RivalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BII5RivalTot(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BII5RivalTotColumn), dtBIL_005.BII5RivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BII5RivalLegge() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BII5RivalLeggeColumn), dtBIL_005.BII5RivalLeggeColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BII5RivalLeggeColumn), value, dtBIL_005.BII5RivalLeggeColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BII5RivalLegge(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BII5RivalLeggeColumn), dtBIL_005.BII5RivalLeggeColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BII5RivalEconomica() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BII5RivalEconomicaColumn), dtBIL_005.BII5RivalEconomicaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BII5RivalEconomicaColumn), value, dtBIL_005.BII5RivalEconomicaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BII5RivalEconomica(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BII5RivalEconomicaColumn), dtBIL_005.BII5RivalEconomicaColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BII5AmmoTot() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BII5AmmoTotColumn), dtBIL_005.BII5AmmoTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BII5AmmoTotColumn), value, dtBIL_005.BII5AmmoTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BII5AmmoTot(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BII5AmmoTotColumn), dtBIL_005.BII5AmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BII5SvalTot() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BII5SvalTotColumn), dtBIL_005.BII5SvalTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BII5SvalTotColumn), value, dtBIL_005.BII5SvalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BII5SvalTot(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BII5SvalTotColumn), dtBIL_005.BII5SvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BII() As Int64
            Get
                ' BII and Q_BII have the same shape as the other amounts. Keep the pair together:
                ' the overloads must stay the same name with different parameter lists, or the
                ' flagged calls elsewhere stop resolving.
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIColumn), dtBIL_005.BIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BIIColumn), value, dtBIL_005.BIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BII(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIColumn), dtBIL_005.BIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Q_BII() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.Q_BIIColumn), dtBIL_005.Q_BIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.Q_BIIColumn), value, dtBIL_005.Q_BIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_BII(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.Q_BIIColumn), dtBIL_005.Q_BIIColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BIIIncre() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIIncreColumn), dtBIL_005.BIIIncreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BIIIncreColumn), value, dtBIL_005.BIIIncreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIIIncre(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIIncreColumn), dtBIL_005.BIIIncreColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BIIRicla() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIRiclaColumn), dtBIL_005.BIIRiclaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BIIRiclaColumn), value, dtBIL_005.BIIRiclaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIIRicla(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIRiclaColumn), dtBIL_005.BIIRiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BIIDecre() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIDecreColumn), dtBIL_005.BIIDecreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BIIDecreColumn), value, dtBIL_005.BIIDecreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIIDecre(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIDecreColumn), dtBIL_005.BIIDecreColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BIIRival() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIRivalColumn), dtBIL_005.BIIRivalColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BIIRivalColumn), value, dtBIL_005.BIIRivalColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIIRival(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIRivalColumn), dtBIL_005.BIIRivalColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BIIAmmo() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIAmmoColumn), dtBIL_005.BIIAmmoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BIIAmmoColumn), value, dtBIL_005.BIIAmmoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIIAmmo(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIAmmoColumn), dtBIL_005.BIIAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BIISval() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIISvalColumn), dtBIL_005.BIISvalColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BIISvalColumn), value, dtBIL_005.BIISvalColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIISval(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIISvalColumn), dtBIL_005.BIISvalColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BIIAltreVar() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIAltreVarColumn), dtBIL_005.BIIAltreVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BIIAltreVarColumn), value, dtBIL_005.BIIAltreVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIIAltreVar(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIAltreVarColumn), dtBIL_005.BIIAltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This totals column has a setter, while BII5TotVar above does not. A value stored here is
        ''' not derived from the individual variation columns by any code in this class.
        ''' </summary>
        Public Property BIITotVar() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIITotVarColumn), dtBIL_005.BIITotVarColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BIITotVarColumn), value, dtBIL_005.BIITotVarColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIITotVar(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIITotVarColumn), dtBIL_005.BIITotVarColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BIICosto() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIICostoColumn), dtBIL_005.BIICostoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BIICostoColumn), value, dtBIL_005.BIICostoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIICosto(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIICostoColumn), dtBIL_005.BIICostoColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BIIRivalTot() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIRivalTotColumn), dtBIL_005.BIIRivalTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BIIRivalTotColumn), value, dtBIL_005.BIIRivalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIIRivalTot(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIRivalTotColumn), dtBIL_005.BIIRivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BIIAmmoTot() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIAmmoTotColumn), dtBIL_005.BIIAmmoTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BIIAmmoTotColumn), value, dtBIL_005.BIIAmmoTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIIAmmoTot(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIIAmmoTotColumn), dtBIL_005.BIIAmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BIISvalTot() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIISvalTotColumn), dtBIL_005.BIISvalTotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Int64)
                MyBase.SetField(MyBase.Item(dtBIL_005.BIISvalTotColumn), value, dtBIL_005.BIISvalTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property BIISvalTot(bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_005.BIISvalTotColumn), dtBIL_005.BIISvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This value is typed as String, not Boolean, and GetFieldString takes no sign flag.
        ''' Callers compare the text as stored, because no conversion happens here.
        ''' </summary>
        Public Property IncludiRivalBII() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_005.IncludiRivalBIIColumn), dtBIL_005.IncludiRivalBIIColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dtBIL_005.IncludiRivalBIIColumn), value, dtBIL_005.IncludiRivalBIIColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Comment text has no flagged overload. Only the Int64 amounts can be read through the
        ''' sign flag.
        ''' </summary>
        Public Property CommentoBII() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_005.CommentoBIIColumn), dtBIL_005.CommentoBIIColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dtBIL_005.CommentoBIIColumn), value, dtBIL_005.CommentoBIIColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This comment is kept separate from CommentoBII, so writing one never changes the other.
        ''' </summary>
        Public Property CommentoImmoMat() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_005.CommentoImmoMatColumn), dtBIL_005.CommentoImmoMatColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dtBIL_005.CommentoImmoMatColumn), value, dtBIL_005.CommentoImmoMatColumn.ColumnName)
            End Set
        End Property

    End Class
End Class
