Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase
Imports System.xml
Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlClient

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
#Region "DataSet TableAdapter"
#End Region

#Region "DataTable Class"
#End Region

#Region "DataRow Class"
    Partial Public Class _BIL_005Row
        Inherits DataRowBase

#Region "BI6Incre"

        ''' <summary>
        ''' Read/write view of the BI6Incre column as a Long. Every figure in this row has the same
        ''' shape: a parameterless property that can be read and written, plus a read-only overload
        ''' that takes bolNegative. Both members of a pair must name the same column in all four
        ''' places. If a copied pair is left half-renamed, it reads one column and writes another.
        ''' </summary>
        Public Property BI6Incre() As Long
            Get
                ' This passes False, the same argument the overload forwards. So BI6Incre and
                ' BI6Incre(False) always return the same number.
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6IncreColumn), dtBIL_005.BI6IncreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The value goes to the column exactly as the caller passes it, and no sign option
                ' is applied on this path. A figure read with bolNegative = True and assigned back
                ' here is stored as that read value, not as the original column content.
                SetField(MyBase.Item(dtBIL_005.BI6IncreColumn), Value, dtBIL_005.BI6IncreColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload has no setter, so every assignment has to go through the parameterless
        ''' BI6Incre. Supplying an argument, as in row.BI6Incre(True), is what selects this
        ''' overload.
        ''' </summary>
        Public ReadOnly Property BI6Incre(ByVal bolNegative As Boolean) As Long
            Get
                ' The flag is forwarded untouched to the same helper the plain getter uses. Any
                ' difference between the two forms comes only from bolNegative.
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6IncreColumn), dtBIL_005.BI6IncreColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI6Ricla"

        ''' <summary>
        ''' Same read/write pair as BI6Incre, over the BI6Ricla column. BI6Ricla equals
        ''' BI6Ricla(False).
        ''' </summary>
        Public Property BI6Ricla() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6RiclaColumn), dtBIL_005.BI6RiclaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI6RiclaColumn), Value, dtBIL_005.BI6RiclaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI6Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6RiclaColumn), dtBIL_005.BI6RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI6Decre"

        ''' <summary>
        ''' Same pair over BI6Decre. The sign option is chosen by the caller, so this class does not
        ''' make the stored value negative.
        ''' </summary>
        Public Property BI6Decre() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6DecreColumn), dtBIL_005.BI6DecreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI6DecreColumn), Value, dtBIL_005.BI6DecreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI6Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6DecreColumn), dtBIL_005.BI6DecreColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI6Rival"

        Public Property BI6Rival() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6RivalColumn), dtBIL_005.BI6RivalColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI6RivalColumn), Value, dtBIL_005.BI6RivalColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI6Rival(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6RivalColumn), dtBIL_005.BI6RivalColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI6Ammo"

        Public Property BI6Ammo() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6AmmoColumn), dtBIL_005.BI6AmmoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI6AmmoColumn), Value, dtBIL_005.BI6AmmoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI6Ammo(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6AmmoColumn), dtBIL_005.BI6AmmoColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI6AmmoConto"

        Public Property BI6AmmoConto() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6AmmoContoColumn), dtBIL_005.BI6AmmoContoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI6AmmoContoColumn), Value, dtBIL_005.BI6AmmoContoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI6AmmoConto(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6AmmoContoColumn), dtBIL_005.BI6AmmoContoColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI6UtiFndAmmo"

        Public Property BI6UtiFndAmmo() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6UtiFndAmmoColumn), dtBIL_005.BI6UtiFndAmmoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI6UtiFndAmmoColumn), Value, dtBIL_005.BI6UtiFndAmmoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI6UtiFndAmmo(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6UtiFndAmmoColumn), dtBIL_005.BI6UtiFndAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI6UtiFndSval"

        Public Property BI6UtiFndSval() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6UtiFndSvalColumn), dtBIL_005.BI6UtiFndSvalColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI6UtiFndSvalColumn), Value, dtBIL_005.BI6UtiFndSvalColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI6UtiFndSval(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6UtiFndSvalColumn), dtBIL_005.BI6UtiFndSvalColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI6Sval"

        Public Property BI6Sval() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6SvalColumn), dtBIL_005.BI6SvalColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI6SvalColumn), Value, dtBIL_005.BI6SvalColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI6Sval(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6SvalColumn), dtBIL_005.BI6SvalColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI6AltreVar"

        Public Property BI6AltreVar() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6AltreVarColumn), dtBIL_005.BI6AltreVarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI6AltreVarColumn), Value, dtBIL_005.BI6AltreVarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI6AltreVar(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6AltreVarColumn), dtBIL_005.BI6AltreVarColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI6TotVar"

        ''' <summary>
        ''' BI6TotVar is a stored column like the others. This class does not compute it from the
        ''' other BI6 figures, so changing one of them leaves it as it was.
        ''' </summary>
        Public Property BI6TotVar() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6TotVarColumn), dtBIL_005.BI6TotVarColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI6TotVarColumn), Value, dtBIL_005.BI6TotVarColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI6TotVar(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6TotVarColumn), dtBIL_005.BI6TotVarColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI6Costo"

        Public Property BI6Costo() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6CostoColumn), dtBIL_005.BI6CostoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI6CostoColumn), Value, dtBIL_005.BI6CostoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI6Costo(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6CostoColumn), dtBIL_005.BI6CostoColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI6RivalTot"

        ''' <summary>
        ''' BI6RivalTot, BI6RivalLegge and BI6RivalEconomica are three separate columns. Nothing
        ''' here keeps them in step with each other.
        ''' </summary>
        Public Property BI6RivalTot() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6RivalTotColumn), dtBIL_005.BI6RivalTotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI6RivalTotColumn), Value, dtBIL_005.BI6RivalTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI6RivalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6RivalTotColumn), dtBIL_005.BI6RivalTotColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI6RivalLegge"

        Public Property BI6RivalLegge() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6RivalLeggeColumn), dtBIL_005.BI6RivalLeggeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI6RivalLeggeColumn), Value, dtBIL_005.BI6RivalLeggeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI6RivalLegge(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6RivalLeggeColumn), dtBIL_005.BI6RivalLeggeColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI6RivalEconomica"

        Public Property BI6RivalEconomica() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6RivalEconomicaColumn), dtBIL_005.BI6RivalEconomicaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI6RivalEconomicaColumn), Value, dtBIL_005.BI6RivalEconomicaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI6RivalEconomica(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6RivalEconomicaColumn), dtBIL_005.BI6RivalEconomicaColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI6AmmoTot"

        ''' <summary>
        ''' BI6AmmoTot is stored, not derived. Writing BI6Ammo or BI6AmmoConto does not update it.
        ''' </summary>
        Public Property BI6AmmoTot() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6AmmoTotColumn), dtBIL_005.BI6AmmoTotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI6AmmoTotColumn), Value, dtBIL_005.BI6AmmoTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI6AmmoTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6AmmoTotColumn), dtBIL_005.BI6AmmoTotColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI6SvalTot"

        ''' <summary>
        ''' BI6SvalTot is stored, not derived. Writing BI6Sval does not update it.
        ''' </summary>
        Public Property BI6SvalTot() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6SvalTotColumn), dtBIL_005.BI6SvalTotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI6SvalTotColumn), Value, dtBIL_005.BI6SvalTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI6SvalTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI6SvalTotColumn), dtBIL_005.BI6SvalTotColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI7"

        ''' <summary>
        ''' BI7 is a separate column from every BI6 figure, with the same pair of accessors.
        ''' </summary>
        Public Property BI7() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI7Column), dtBIL_005.BI7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI7Column), Value, dtBIL_005.BI7Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI7(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI7Column), dtBIL_005.BI7Column.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "Q_BI7"

        ''' <summary>
        ''' Q_BI7 and BI7 are distinct columns. Assigning one through this class never changes the
        ''' other.
        ''' </summary>
        Public Property Q_BI7() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.Q_BI7Column), dtBIL_005.Q_BI7Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.Q_BI7Column), Value, dtBIL_005.Q_BI7Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_BI7(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.Q_BI7Column), dtBIL_005.Q_BI7Column.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI7Incre"

        ''' <summary>
        ''' The BI7 figures repeat the BI6 pattern on their own columns. Keep the column reference
        ''' identical across the getter, the setter and the overload.
        ''' </summary>
        Public Property BI7Incre() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI7IncreColumn), dtBIL_005.BI7IncreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI7IncreColumn), Value, dtBIL_005.BI7IncreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI7Incre(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI7IncreColumn), dtBIL_005.BI7IncreColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI7Ricla"

        Public Property BI7Ricla() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI7RiclaColumn), dtBIL_005.BI7RiclaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI7RiclaColumn), Value, dtBIL_005.BI7RiclaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI7Ricla(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI7RiclaColumn), dtBIL_005.BI7RiclaColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

#Region "BI7Decre"

        Public Property BI7Decre() As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI7DecreColumn), dtBIL_005.BI7DecreColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(MyBase.Item(dtBIL_005.BI7DecreColumn), Value, dtBIL_005.BI7DecreColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BI7Decre(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(MyBase.Item(dtBIL_005.BI7DecreColumn), dtBIL_005.BI7DecreColumn.ColumnName, bolNegative)
            End Get
        End Property

#End Region

    End Class
#End Region

#Region "BusinessEntity Class"
#End Region

#Region "Collections"
#End Region

End Class
