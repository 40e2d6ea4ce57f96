Option Strict Off
Option Explicit On

Partial Public Class ds750_011
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_011Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This amount has only the flagged read and no setter here, so callers must always pass a
        ''' value for bolNegative when reading it.
        ''' </summary>
        Public ReadOnly Property N17ErogCalamStraord(ByVal bolNegative As Boolean) As Long
            Get
                ' The cell value and the column name both come from the same column object, so the
                ' name passed on always matches the cell being read.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17ErogCalamStraordColumn), dt750_011.N17ErogCalamStraordColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each amount follows the same pattern: a read/write property that reads with the flag
        ''' fixed at False, plus a read-only overload that takes the flag. N17AltriOneri() and
        ''' N17AltriOneri(False) therefore return the same value.
        ''' </summary>
        Public Property N17AltriOneri() As Long
            Get
                ' The raw cell object goes to GetFieldlong unconverted. Any handling of DBNull or
                ' of non-numeric content happens there, not in this row.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17AltriOneriColumn), dt750_011.N17AltriOneriColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The setter takes no flag, so the Long reaches SetField exactly as given. A
                ' negative amount is not altered here, and the flag only affects reads.
                MyBase.SetField(MyBase.Item(dt750_011.N17AltriOneriColumn), Value, dt750_011.N17AltriOneriColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Visual Basic tells the two properties apart by their argument lists alone. Removing or
        ''' retyping either one changes which property existing calls bind to, or stops them
        ''' compiling.
        ''' </summary>
        Public ReadOnly Property N17AltriOneri(ByVal bolNegative As Boolean) As Long
            Get
                ' The flag is forwarded unchanged. What True does to the result is decided by
                ' GetFieldlong.
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17AltriOneriColumn), dt750_011.N17AltriOneriColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' A new amount should repeat this pattern and use bridator own Column property in all five
        ''' places. If a copied neighbour keeps one old reference, it reads or writes the wrong cell
        ''' with no compile error.
        ''' </summary>
        Public Property N17Verde() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17VerdeColumn), dt750_011.N17VerdeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17VerdeColumn), Value, dt750_011.N17VerdeColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17Verde(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17VerdeColumn), dt750_011.N17VerdeColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17VerdeCond() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17VerdeCondColumn), dt750_011.N17VerdeCondColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17VerdeCondColumn), Value, dt750_011.N17VerdeCondColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17VerdeCond(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17VerdeCondColumn), dt750_011.N17VerdeCondColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17ErogONLUS() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17ErogONLUSColumn), dt750_011.N17ErogONLUSColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17ErogONLUSColumn), Value, dt750_011.N17ErogONLUSColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17ErogONLUS(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17ErogONLUSColumn), dt750_011.N17ErogONLUSColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17ErogOV() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17ErogOVColumn), dt750_011.N17ErogOVColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N17ErogOVColumn), Value, dt750_011.N17ErogOVColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17ErogOV(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N17ErogOVColumn), dt750_011.N17ErogOVColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property QuoRit() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.QuoRitColumn), dt750_011.QuoRitColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.QuoRitColumn), Value, dt750_011.QuoRitColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property QuoRit(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.QuoRitColumn), dt750_011.QuoRitColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Reddito_Ires and ReddIrpef_Ires are separate columns. A value written through one is
        ''' never visible through the other.
        ''' </summary>
        Public Property Reddito_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.Reddito_IresColumn), dt750_011.Reddito_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.Reddito_IresColumn), Value, dt750_011.Reddito_IresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Reddito_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.Reddito_IresColumn), dt750_011.Reddito_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddIrpef_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddIrpef_IresColumn), dt750_011.ReddIrpef_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.ReddIrpef_IresColumn), Value, dt750_011.ReddIrpef_IresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddIrpef_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddIrpef_IresColumn), dt750_011.ReddIrpef_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddPerdOrd() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddPerdOrdColumn), dt750_011.ReddPerdOrdColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.ReddPerdOrdColumn), Value, dt750_011.ReddPerdOrdColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddPerdOrd(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddPerdOrdColumn), dt750_011.ReddPerdOrdColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The _Ill variants are stored in their own columns, apart from ReddPerdOrd and
        ''' ReddPerdSempl. Setting the base amount leaves the _Ill amount unchanged.
        ''' </summary>
        Public Property ReddPerdOrd_Ill() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddPerdOrd_IllColumn), dt750_011.ReddPerdOrd_IllColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.ReddPerdOrd_IllColumn), Value, dt750_011.ReddPerdOrd_IllColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddPerdOrd_Ill(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddPerdOrd_IllColumn), dt750_011.ReddPerdOrd_IllColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddPerdSempl() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddPerdSemplColumn), dt750_011.ReddPerdSemplColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.ReddPerdSemplColumn), Value, dt750_011.ReddPerdSemplColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddPerdSempl(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddPerdSemplColumn), dt750_011.ReddPerdSemplColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddPerdSemp_Ill() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddPerdSemp_IllColumn), dt750_011.ReddPerdSemp_IllColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.ReddPerdSemp_IllColumn), Value, dt750_011.ReddPerdSemp_IllColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddPerdSemp_Ill(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddPerdSemp_IllColumn), dt750_011.ReddPerdSemp_IllColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddMinRidTOT() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddMinRidTOTColumn), dt750_011.ReddMinRidTOTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.ReddMinRidTOTColumn), Value, dt750_011.ReddMinRidTOTColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddMinRidTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddMinRidTOTColumn), dt750_011.ReddMinRidTOTColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N21_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N21_IresColumn), dt750_011.N21_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N21_IresColumn), Value, dt750_011.N21_IresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N21_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N21_IresColumn), dt750_011.N21_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotUtil_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.TotUtil_IresColumn), dt750_011.TotUtil_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.TotUtil_IresColumn), Value, dt750_011.TotUtil_IresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotUtil_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.TotUtil_IresColumn), dt750_011.TotUtil_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddIrpefNoImpr() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddIrpefNoImprColumn), dt750_011.ReddIrpefNoImprColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.ReddIrpefNoImprColumn), Value, dt750_011.ReddIrpefNoImprColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddIrpefNoImpr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddIrpefNoImprColumn), dt750_011.ReddIrpefNoImprColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddIrpefNoImpr_Ire() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddIrpefNoImpr_IreColumn), dt750_011.ReddIrpefNoImpr_IreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.ReddIrpefNoImpr_IreColumn), Value, dt750_011.ReddIrpefNoImpr_IreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ReddIrpefNoImpr_Ire(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.ReddIrpefNoImpr_IreColumn), dt750_011.ReddIrpefNoImpr_IreColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' N22c1 and N22c2 are independent columns. Writing one does not change the other.
        ''' </summary>
        Public Property N22c1() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N22c1Column), dt750_011.N22c1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N22c1Column), Value, dt750_011.N22c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N22c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N22c1Column), dt750_011.N22c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N22c2() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N22c2Column), dt750_011.N22c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N22c2Column), Value, dt750_011.N22c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N22c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N22c2Column), dt750_011.N22c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14DiPeriodo_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N14DiPeriodo_IresColumn), dt750_011.N14DiPeriodo_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N14DiPeriodo_IresColumn), Value, dt750_011.N14DiPeriodo_IresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N14DiPeriodo_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N14DiPeriodo_IresColumn), dt750_011.N14DiPeriodo_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N14Piena_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N14Piena_IresColumn), dt750_011.N14Piena_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N14Piena_IresColumn), Value, dt750_011.N14Piena_IresColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N14Piena_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N14Piena_IresColumn), dt750_011.N14Piena_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Unlike the amounts above it, this one has no flagged read following it in this file.
        ''' Here it can only be read with the flag fixed at False.
        ''' </summary>
        Public Property N14LavAut_Ires() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_011.N14LavAut_IresColumn), dt750_011.N14LavAut_IresColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dt750_011.N14LavAut_IresColumn), Value, dt750_011.N14LavAut_IresColumn.ColumnName)
            End Set
        End Property
    End Class
End Class
