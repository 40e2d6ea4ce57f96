Imports System
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Collections

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_034
    Inherits DataSetBase

    Partial Public Class _750_034DataTable
        Inherits DataTableBase
        Implements IEnumerable



        ''' <summary>
        ''' The column properties return cached fields rather than looking columns up by name.
        ''' They are only meaningful once those fields are set up for this table instance, which
        ''' is why Clone calls InitVars on bridator copy.
        ''' </summary>
        Public ReadOnly Property PratoColumn() As DataColumn
            Get
                Return Me.dcPrato
            End Get
        End Property
        Public ReadOnly Property W2_CalcCredIRESColumn() As DataColumn
            Get
                Return Me.dcW2_CalcCredIRES
            End Get
        End Property
        Public ReadOnly Property W_CalcCredIRESColumn() As DataColumn
            Get
                Return Me.dcW_CalcCredIRES
            End Get
        End Property
        Public ReadOnly Property W8_CalcCredIRESColumn() As DataColumn
            Get
                Return Me.dcW8_CalcCredIRES
            End Get
        End Property
        Public ReadOnly Property TipoCalcoloColumn() As DataColumn
            Get
                Return Me.dcTipoCalcolo
            End Get
        End Property
        Public ReadOnly Property Calc_RavvAccColumn() As DataColumn
            Get
                Return Me.dcCalc_RavvAcc
            End Get
        End Property
        Public ReadOnly Property IAccIrap_PrecColumn() As DataColumn
            Get
                Return Me.dcIAccIrap_Prec
            End Get
        End Property
        Public ReadOnly Property IIAccIrap_PrecColumn() As DataColumn
            Get
                Return Me.dcIIAccIrap_Prec
            End Get
        End Property
        Public ReadOnly Property IAccIrapVers_PrecColumn() As DataColumn
            Get
                Return Me.dcIAccIrapVers_Prec
            End Get
        End Property
        Public ReadOnly Property IIAccIrapVers_PrecColumn() As DataColumn
            Get
                Return Me.dcIIAccIrapVers_Prec
            End Get
        End Property
        Public ReadOnly Property IAccIrap_RicColumn() As DataColumn
            Get
                Return Me.dcIAccIrap_Ric
            End Get
        End Property
        Public ReadOnly Property IIAccIrap_RicColumn() As DataColumn
            Get
                Return Me.dcIIAccIrap_Ric
            End Get
        End Property
        Public ReadOnly Property R_IAccIrap_PrecColumn() As DataColumn
            Get
                Return Me.dcR_IAccIrap_Prec
            End Get
        End Property
        Public ReadOnly Property R_IIAccIrap_PrecColumn() As DataColumn
            Get
                Return Me.dcR_IIAccIrap_Prec
            End Get
        End Property
        Public ReadOnly Property ImpSostQ96Column() As DataColumn
            Get
                Return Me.dcImpSostQ96
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q96Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q96
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q97Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q97
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q92Min3_3Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q92Min3_3
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q92Sup3_5Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q92Sup3_5
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q92Sup3_6Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q92Sup3_6
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q93Min3_3Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q93Min3_3
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q93Sup3_5Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q93Sup3_5
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q93Sup3_6Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q93Sup3_6
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q14_2Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q14_2
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q14_3Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q14_3
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q14_4Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q14_4
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q14_5Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q14_5
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q19_2Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q19_2
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q19_2RidColumn() As DataColumn
            Get
                Return Me.dcImpSost24_Q19_2Rid
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q19_3Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q19_3
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q19_3RidColumn() As DataColumn
            Get
                Return Me.dcImpSost24_Q19_3Rid
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q24_2Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q24_2
            End Get
        End Property
        Public ReadOnly Property ImpSost24_Q24_3Column() As DataColumn
            Get
                Return Me.dcImpSost24_Q24_3
            End Get
        End Property
        Public ReadOnly Property ImpSost24_RM_3NovColumn() As DataColumn
            Get
                Return Me.dcImpSost24_RM_3Nov
            End Get
        End Property
        Public ReadOnly Property ImpSost24_RM_2GiuColumn() As DataColumn
            Get
                Return Me.dcImpSost24_RM_2Giu
            End Get
        End Property
        Public ReadOnly Property ImpSost24_RM_3GiuColumn() As DataColumn
            Get
                Return Me.dcImpSost24_RM_3Giu
            End Get
        End Property
        Public ReadOnly Property ImpSost24_RT105Column() As DataColumn
            Get
                Return Me.dcImpSost24_RT105
            End Get
        End Property
        Public ReadOnly Property ImpSost24_RT107Column() As DataColumn
            Get
                Return Me.dcImpSost24_RT107
            End Get
        End Property
        Public ReadOnly Property ImpAdegEsIniColumn() As DataColumn
            Get
                Return Me.dcImpAdegEsIni
            End Get
        End Property
        Public ReadOnly Property X20DebitoColumn() As DataColumn
            Get
                Return Me.dcX20Debito
            End Get
        End Property
        Public ReadOnly Property X20CredColumn() As DataColumn
            Get
                Return Me.dcX20Cred
            End Get
        End Property
        Public ReadOnly Property X20EccColumn() As DataColumn
            Get
                Return Me.dcX20Ecc
            End Get
        End Property
        Public ReadOnly Property X20RimbColumn() As DataColumn
            Get
                Return Me.dcX20Rimb
            End Get
        End Property
        Public ReadOnly Property X20CompColumn() As DataColumn
            Get
                Return Me.dcX20Comp
            End Get
        End Property
        Public ReadOnly Property ImpCriptoColumn() As DataColumn
            Get
                Return Me.dcImpCripto
            End Get
        End Property
        Public ReadOnly Property Acc1CriptoColumn() As DataColumn
            Get
                Return Me.dcAcc1Cripto
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q14_2Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q14_2
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q19_2Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q19_2
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q19_2RidColumn() As DataColumn
            Get
                Return Me.dcImpSost23_Q19_2Rid
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q24_2Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q24_2
            End Get
        End Property
        Public ReadOnly Property DaVers23_RM_Nov_2Column() As DataColumn
            Get
                Return Me.dcDaVers23_RM_Nov_2
            End Get
        End Property
        Public ReadOnly Property DaVers23_RT105_Nov_2Column() As DataColumn
            Get
                Return Me.dcDaVers23_RT105_Nov_2
            End Get
        End Property
        Public ReadOnly Property DaVers23_RT107_Set_2Column() As DataColumn
            Get
                Return Me.dcDaVers23_RT107_Set_2
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q92_2Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q92_2
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q92_3Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q92_3
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q93_2Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q93_2
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q93_3Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q93_3
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q92_4Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q92_4
            End Get
        End Property
        Public ReadOnly Property ImpSost23_Q93_4Column() As DataColumn
            Get
                Return Me.dcImpSost23_Q93_4
            End Get
        End Property
        Public ReadOnly Property X19DebitoColumn() As DataColumn
            Get
                Return Me.dcX19Debito
            End Get
        End Property
        Public ReadOnly Property X19EccColumn() As DataColumn
            Get
                Return Me.dcX19Ecc
            End Get
        End Property
        Public ReadOnly Property X19RimbColumn() As DataColumn
            Get
                Return Me.dcX19Rimb
            End Get
        End Property
        Public ReadOnly Property Sys_NumArcColumn() As DataColumn
            Get
                Return Me.dcSys_NumArc
            End Get
        End Property
        Public ReadOnly Property Sys_IdentityColumn() As DataColumn
            Get
                Return Me.dcSys_Identity
            End Get
        End Property
        Public ReadOnly Property Sys_NumDicColumn() As DataColumn
            Get
                Return Me.dcSys_NumDic
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count includes rows marked Deleted until changes are accepted, so it
                ' can exceed the number of live rows.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_034Row
            Get
                ' The index is zero-based, and an index outside 0 to Count - 1 throws. A row
                ' marked Deleted is still returned, and reading bridator current fields throws.
                Return CType(Me.Rows(index), _750_034Row)
            End Get
        End Property

        ''' <summary>
        ''' The clone has the same columns and constraints as this table but no rows.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As _750_034DataTable = CType(MyBase.Clone, _750_034DataTable)

            ' InitVars is called on the copy so that bridator column properties are set up for the
            ' copy itself before it is returned.
            cln.InitVars()

            Return cln
        End Function

        Public Function New_750_034Row() As _750_034Row
            ' NewRow builds the row through NewRowFromBuilder, so this cast always succeeds.
            ' The new row is detached until it is passed to Add_750_034Row, and it is neither
            ' counted nor found by FindByKey before then.
            Return CType(Me.NewRow, _750_034Row)
        End Function

        Public Sub Remove_750_034Row(ByVal row As _750_034Row)
            ' Rows.Remove takes the row out of the collection at once instead of marking it
            ' Deleted, so no pending delete for it remains when the table's changes are saved.
            ' It throws if the row is not in this table.
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_750_034Row(ByVal row As _750_034Row)
            ' Rows.Add throws if the row already belongs to a table. With the primary key set,
            ' it also throws if another row has the same key values.
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As Collections.IEnumerator Implements IEnumerable.GetEnumerator
            ' The enumerator yields rows as Object, so a For Each needs a cast to _750_034Row.
            ' Adding or removing rows during the loop invalidates the enumerator.
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Together with GetRowType, this makes the table build every new row as a _750_034Row.
        ''' The casts in Item, New_750_034Row and FindByKey depend on these two methods staying
        ''' in agreement.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New _750_034Row(builder)
        End Function

        ''' <summary>
        ''' Must name the same type that NewRowFromBuilder creates.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(_750_034Row)
        End Function

        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_034Row
            ' The values must follow the order of the table's primary key columns:
            ' ChiavePadre, ChiaveCustom, Sys_NumArc. Rows.Find throws if the table has no
            ' primary key or if the key has a different number of columns. It returns Nothing
            ' when no row matches, so check the result before use.
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_034Row)
        End Function


    End Class

    <System.Diagnostics.DebuggerStepThrough()>
    Partial Public Class _750_034Row
        Inherits DataRowBase

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' A row keeps the table it was built for. The cached reference therefore holds
            ' while the row is detached as well as after it is added.
            Me.dt750_034 = CType(Me.Table, _750_034DataTable)
        End Sub

        Public Property FLAG() As String
            Get
                ' Every accessor follows the same three steps: read the raw cell into objTmp,
                ' pass it to the helper, then store objTmp back in the cell. Because of the
                ' write-back, even a read assigns the column and so raises the table's
                ' ColumnChanging and ColumnChanged events.
                Dim objTmp As Object = Me(Me.dt750_034.FLAGColumn)
                ' Assigning to the property name sets the getter's return value. Whatever
                ' objTmp holds after the helper call is what goes back into the cell.
                FLAG = GetFieldString(objTmp, Me.dt750_034.FLAGColumn.ColumnName)
                Me(Me.dt750_034.FLAGColumn) = objTmp
            End Get
            Set(ByVal Value As String)
                ' SetField gets the current cell value together with the new value and the
                ' column name. The cell is then overwritten with objTmp after the call, never
                ' with Value directly.
                Dim objTmp As Object = Me(Me.dt750_034.FLAGColumn)
                SetField(objTmp, Value, Me.dt750_034.FLAGColumn.ColumnName)
                Me(Me.dt750_034.FLAGColumn) = objTmp
            End Set
        End Property
        Public Property DatVar() As String
            Get
                Dim objTmp As Object = Me(Me.dt750_034.DatVarColumn)
                DatVar = GetFieldString(objTmp, Me.dt750_034.DatVarColumn.ColumnName)
                Me(Me.dt750_034.DatVarColumn) = objTmp
            End Get
            Set(ByVal Value As String)
                Dim objTmp As Object = Me(Me.dt750_034.DatVarColumn)
                SetField(objTmp, Value, Me.dt750_034.DatVarColumn.ColumnName)
                Me(Me.dt750_034.DatVarColumn) = objTmp
            End Set
        End Property
        Public Property OraVar() As String
            Get
                Dim objTmp As Object = Me(Me.dt750_034.OraVarColumn)
                OraVar = GetFieldString(objTmp, Me.dt750_034.OraVarColumn.ColumnName)
                Me(Me.dt750_034.OraVarColumn) = objTmp
            End Get
            Set(ByVal Value As String)
                Dim objTmp As Object = Me(Me.dt750_034.OraVarColumn)
                SetField(objTmp, Value, Me.dt750_034.OraVarColumn.ColumnName)
                Me(Me.dt750_034.OraVarColumn) = objTmp
            End Set
        End Property
        Public Property FlagEdit() As String
            Get
                Dim objTmp As Object = Me(Me.dt750_034.FlagEditColumn)
                FlagEdit = GetFieldString(objTmp, Me.dt750_034.FlagEditColumn.ColumnName)
                Me(Me.dt750_034.FlagEditColumn) = objTmp
            End Get
            Set(ByVal Value As String)
                Dim objTmp As Object = Me(Me.dt750_034.FlagEditColumn)
                SetField(objTmp, Value, Me.dt750_034.FlagEditColumn.ColumnName)
                Me(Me.dt750_034.FlagEditColumn) = objTmp
            End Set
        End Property
        Public Property ChiavePadre() As String
            Get
                Dim objTmp As Object = Me(Me.dt750_034.ChiavePadreColumn)
                ChiavePadre = GetFieldString(objTmp, Me.dt750_034.ChiavePadreColumn.ColumnName)
                Me(Me.dt750_034.ChiavePadreColumn) = objTmp
            End Get
            Set(ByVal Value As String)
                ' ChiavePadre, ChiaveCustom and Sys_NumArc are the values FindByKey searches
                ' on. Changing one of them on a row already in the table changes how that row
                ' is found. With the primary key set, a value that duplicates another row's
                ' key throws a ConstraintException.
                Dim objTmp As Object = Me(Me.dt750_034.ChiavePadreColumn)
                SetField(objTmp, Value, Me.dt750_034.ChiavePadreColumn.ColumnName)
                Me(Me.dt750_034.ChiavePadreColumn) = objTmp
            End Set
        End Property
        Public Property ChiaveCustom() As String
            Get
                Dim objTmp As Object = Me(Me.dt750_034.ChiaveCustomColumn)
                ChiaveCustom = GetFieldString(objTmp, Me.dt750_034.ChiaveCustomColumn.ColumnName)
                Me(Me.dt750_034.ChiaveCustomColumn) = objTmp
            End Get
            Set(ByVal Value As String)
                Dim objTmp As Object = Me(Me.dt750_034.ChiaveCustomColumn)
                SetField(objTmp, Value, Me.dt750_034.ChiaveCustomColumn.ColumnName)
                Me(Me.dt750_034.ChiaveCustomColumn) = objTmp
            End Set
        End Property
        ''' <summary>
        ''' Calc_X is the only column here whose setter limits bridator input, accepting just 0 or 1.
        ''' </summary>
        Public Property Calc_X() As Short
            Get
                Dim objTmp As Object = Me(Me.dt750_034.Calc_XColumn)
                Calc_X = GetFieldShort(objTmp, Me.dt750_034.Calc_XColumn.ColumnName)
                ' The getter does no range check, so a stored value other than 0 or 1, such as
                ' one loaded into the table directly, is returned as it is.
                Me(Me.dt750_034.Calc_XColumn) = objTmp
            End Get
            Set(ByVal Value As Short)
                ' The check is a substring test on "0|1", not a list lookup. For a Short, the
                ' only strings that match are "0" and "1", so 1 passes while 10 ("10") and -1
                ' ("-1") are rejected.
                If "0|1".Contains(Value.ToString) = False Then
                    ' A rejected value raises no exception. The setter shows a message box and
                    ' leaves the column as it was, so a caller can only detect the rejection
                    ' by reading Calc_X back.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_X della tabella 750_034", Value.ToString))
                    ' Exit Property skips the write below, so the previous cell content is
                    ' kept, whether that is a value or DBNull.
                    Exit Property
                End If

                Dim objTmp As Object = Me(Me.dt750_034.Calc_XColumn)
                ' Only 0 and 1 reach this write.
                SetField(objTmp, Value, Me.dt750_034.Calc_XColumn.ColumnName)
                Me(Me.dt750_034.Calc_XColumn) = objTmp
            End Set
        End Property
        Public Property ForzaQuadro() As String
            Get
                Dim objTmp As Object = Me(Me.dt750_034.ForzaQuadroColumn)
                ForzaQuadro = GetFieldString(objTmp, Me.dt750_034.ForzaQuadroColumn.ColumnName)
                Me(Me.dt750_034.ForzaQuadroColumn) = objTmp
            End Get
            Set(ByVal Value As String)
                Dim objTmp As Object = Me(Me.dt750_034.ForzaQuadroColumn)
                SetField(objTmp, Value, Me.dt750_034.ForzaQuadroColumn.ColumnName)
                Me(Me.dt750_034.ForzaQuadroColumn) = objTmp
            End Set
        End Property
        Public Property IniUtiCre() As String
            Get
                Dim objTmp As Object = Me(Me.dt750_034.IniUtiCreColumn)
                IniUtiCre = GetFieldString(objTmp, Me.dt750_034.IniUtiCreColumn.ColumnName)
                Me(Me.dt750_034.IniUtiCreColumn) = objTmp
            End Get
            Set(ByVal Value As String)
                Dim objTmp As Object = Me(Me.dt750_034.IniUtiCreColumn)
                SetField(objTmp, Value, Me.dt750_034.IniUtiCreColumn.ColumnName)
                Me(Me.dt750_034.IniUtiCreColumn) = objTmp
            End Set
        End Property
        ''' <summary>
        ''' The parameterless getter is the same as the overload below with bolNegative set to
        ''' False.
        ''' </summary>
        Public Property X1_DI() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1_DIColumn)
                X1_DI = GetFieldLong(objTmp, Me.dt750_034.X1_DIColumn.ColumnName, False)
                Me(Me.dt750_034.X1_DIColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X1_DIColumn)
                SetField(objTmp, Value, Me.dt750_034.X1_DIColumn.ColumnName)
                Me(Me.dt750_034.X1_DIColumn) = objTmp
            End Set
        End Property
        ''' <summary>
        ''' This read-only overload passes bolNegative through to GetFieldLong, so X1_DI(False)
        ''' returns the same value as X1_DI.
        ''' </summary>
        Public ReadOnly Property X1_DI(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1_DIColumn)
                X1_DI = GetFieldLong(objTmp, Me.dt750_034.X1_DIColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X1_DIColumn) = objTmp
            End Get
        End Property
        ''' <summary>
        ''' Every Long amount from here on follows the X1_DI pattern: a settable property that
        ''' reads with bolNegative False, plus a read-only overload that lets the caller choose
        ''' bolNegative.
        ''' </summary>
        Public Property X1_DaRT() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1_DaRTColumn)
                X1_DaRT = GetFieldLong(objTmp, Me.dt750_034.X1_DaRTColumn.ColumnName, False)
                Me(Me.dt750_034.X1_DaRTColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X1_DaRTColumn)
                SetField(objTmp, Value, Me.dt750_034.X1_DaRTColumn.ColumnName)
                Me(Me.dt750_034.X1_DaRTColumn) = objTmp
            End Set
        End Property
        Public ReadOnly Property X1_DaRT(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1_DaRTColumn)
                X1_DaRT = GetFieldLong(objTmp, Me.dt750_034.X1_DaRTColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X1_DaRTColumn) = objTmp
            End Get
        End Property
        Public Property X1Debito() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1DebitoColumn)
                X1Debito = GetFieldLong(objTmp, Me.dt750_034.X1DebitoColumn.ColumnName, False)
                Me(Me.dt750_034.X1DebitoColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X1DebitoColumn)
                SetField(objTmp, Value, Me.dt750_034.X1DebitoColumn.ColumnName)
                Me(Me.dt750_034.X1DebitoColumn) = objTmp
            End Set
        End Property
        Public ReadOnly Property X1Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1DebitoColumn)
                X1Debito = GetFieldLong(objTmp, Me.dt750_034.X1DebitoColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X1DebitoColumn) = objTmp
            End Get
        End Property
        Public Property X1Cred() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1CredColumn)
                X1Cred = GetFieldLong(objTmp, Me.dt750_034.X1CredColumn.ColumnName, False)
                Me(Me.dt750_034.X1CredColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X1CredColumn)
                SetField(objTmp, Value, Me.dt750_034.X1CredColumn.ColumnName)
                Me(Me.dt750_034.X1CredColumn) = objTmp
            End Set
        End Property
        Public ReadOnly Property X1Cred(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1CredColumn)
                X1Cred = GetFieldLong(objTmp, Me.dt750_034.X1CredColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X1CredColumn) = objTmp
            End Get
        End Property
        Public Property X1Ecc() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1EccColumn)
                X1Ecc = GetFieldLong(objTmp, Me.dt750_034.X1EccColumn.ColumnName, False)
                Me(Me.dt750_034.X1EccColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X1EccColumn)
                SetField(objTmp, Value, Me.dt750_034.X1EccColumn.ColumnName)
                Me(Me.dt750_034.X1EccColumn) = objTmp
            End Set
        End Property
        Public ReadOnly Property X1Ecc(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1EccColumn)
                X1Ecc = GetFieldLong(objTmp, Me.dt750_034.X1EccColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X1EccColumn) = objTmp
            End Get
        End Property
        Public Property X1Rimb() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1RimbColumn)
                X1Rimb = GetFieldLong(objTmp, Me.dt750_034.X1RimbColumn.ColumnName, False)
                Me(Me.dt750_034.X1RimbColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X1RimbColumn)
                SetField(objTmp, Value, Me.dt750_034.X1RimbColumn.ColumnName)
                Me(Me.dt750_034.X1RimbColumn) = objTmp
            End Set
        End Property
        Public ReadOnly Property X1Rimb(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1RimbColumn)
                X1Rimb = GetFieldLong(objTmp, Me.dt750_034.X1RimbColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X1RimbColumn) = objTmp
            End Get
        End Property
        Public Property X1Comp() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1CompColumn)
                X1Comp = GetFieldLong(objTmp, Me.dt750_034.X1CompColumn.ColumnName, False)
                Me(Me.dt750_034.X1CompColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X1CompColumn)
                SetField(objTmp, Value, Me.dt750_034.X1CompColumn.ColumnName)
                Me(Me.dt750_034.X1CompColumn) = objTmp
            End Set
        End Property
        Public ReadOnly Property X1Comp(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X1CompColumn)
                X1Comp = GetFieldLong(objTmp, Me.dt750_034.X1CompColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X1CompColumn) = objTmp
            End Get
        End Property
        Public Property X2Debito() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X2DebitoColumn)
                X2Debito = GetFieldLong(objTmp, Me.dt750_034.X2DebitoColumn.ColumnName, False)
                Me(Me.dt750_034.X2DebitoColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X2DebitoColumn)
                SetField(objTmp, Value, Me.dt750_034.X2DebitoColumn.ColumnName)
                Me(Me.dt750_034.X2DebitoColumn) = objTmp
            End Set
        End Property
        Public ReadOnly Property X2Debito(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X2DebitoColumn)
                X2Debito = GetFieldLong(objTmp, Me.dt750_034.X2DebitoColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X2DebitoColumn) = objTmp
            End Get
        End Property
        Public Property X2Cred() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X2CredColumn)
                X2Cred = GetFieldLong(objTmp, Me.dt750_034.X2CredColumn.ColumnName, False)
                Me(Me.dt750_034.X2CredColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X2CredColumn)
                SetField(objTmp, Value, Me.dt750_034.X2CredColumn.ColumnName)
                Me(Me.dt750_034.X2CredColumn) = objTmp
            End Set
        End Property
        Public ReadOnly Property X2Cred(ByVal bolNegative As Boolean) As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X2CredColumn)
                X2Cred = GetFieldLong(objTmp, Me.dt750_034.X2CredColumn.ColumnName, bolNegative)
                Me(Me.dt750_034.X2CredColumn) = objTmp
            End Get
        End Property
        Public Property X2Ecc() As Long
            Get
                Dim objTmp As Object = Me(Me.dt750_034.X2EccColumn)
                X2Ecc = GetFieldLong(objTmp, Me.dt750_034.X2EccColumn.ColumnName, False)
                Me(Me.dt750_034.X2EccColumn) = objTmp
            End Get
            Set(ByVal Value As Long)
                Dim objTmp As Object = Me(Me.dt750_034.X2EccColumn)
                SetField(objTmp, Value, Me.dt750_034.X2EccColumn.ColumnName)
                Me(Me.dt750_034.X2EccColumn) = objTmp
            End Set
        End Property

    End Class

End Class
