Imports System.reflection


Partial Public Class ds750_109
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

#Region "750_109DataTable"
    Partial Public Class _750_109DataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' The column properties hand back the DataColumn fields held by the table. Callers get the
        ''' column object itself rather than looking it up by name, and the row accessors reach
        ''' their columns the same way.
        ''' </summary>
        Public ReadOnly Property T4Column() As DataColumn
            Get
                Return Me.dcT4
            End Get
        End Property

        Public ReadOnly Property T4AltroC2Column() As DataColumn
            Get
                Return Me.dcT4AltroC2
            End Get
        End Property

        Public ReadOnly Property T4AltroC3Column() As DataColumn
            Get
                Return Me.dcT4AltroC3
            End Get
        End Property

        Public ReadOnly Property T5DiCuiColumn() As DataColumn
            Get
                Return Me.dcT5DiCui
            End Get
        End Property

        Public ReadOnly Property T5Column() As DataColumn
            Get
                Return Me.dcT5
            End Get
        End Property

        Public ReadOnly Property T6Column() As DataColumn
            Get
                Return Me.dcT6
            End Get
        End Property

        Public ReadOnly Property T7Column() As DataColumn
            Get
                Return Me.dcT7
            End Get
        End Property

        Public ReadOnly Property T8Column() As DataColumn
            Get
                Return Me.dcT8
            End Get
        End Property

        Public ReadOnly Property T10Column() As DataColumn
            Get
                Return Me.dcT10
            End Get
        End Property

        Public ReadOnly Property T11Column() As DataColumn
            Get
                Return Me.dcT11
            End Get
        End Property


        Public ReadOnly Property T21DiCuiColumn() As DataColumn
            Get
                Return Me.dcT21DiCui
            End Get
        End Property

        Public ReadOnly Property T21DiCuiPartColumn() As DataColumn
            Get
                Return Me.dcT21DiCuiPart
            End Get
        End Property

        Public ReadOnly Property T21Column() As DataColumn
            Get
                Return Me.dcT21
            End Get
        End Property

        Public ReadOnly Property T22CostoAffColumn() As DataColumn
            Get
                Return Me.dcT22CostoAff
            End Get
        End Property

        Public ReadOnly Property T22BarColumn() As DataColumn
            Get
                Return Me.dcT22Bar
            End Get
        End Property

        Public ReadOnly Property T22DiCuiColumn() As DataColumn
            Get
                Return Me.dcT22DiCui
            End Get
        End Property

        Public ReadOnly Property T22DiCuiPartColumn() As DataColumn
            Get
                Return Me.dcT22DiCuiPart
            End Get
        End Property

        Public ReadOnly Property T22Column() As DataColumn
            Get
                Return Me.dcT22
            End Get
        End Property

        Public ReadOnly Property T23MinusvColumn() As DataColumn
            Get
                Return Me.dcT23Minusv
            End Get
        End Property

        Public ReadOnly Property T23Column() As DataColumn
            Get
                Return Me.dcT23
            End Get
        End Property

        Public ReadOnly Property Calc_T24Column() As DataColumn
            Get
                Return Me.dcCalc_T24
            End Get
        End Property

        Public ReadOnly Property T24Column() As DataColumn
            Get
                Return Me.dcT24
            End Get
        End Property

        Public ReadOnly Property T24AltroC2Column() As DataColumn
            Get
                Return Me.dcT24AltroC2
            End Get
        End Property

        Public ReadOnly Property T24AltroC3Column() As DataColumn
            Get
                Return Me.dcT24AltroC3
            End Get
        End Property

        Public ReadOnly Property T24AltroC4Column() As DataColumn
            Get
                Return Me.dcT24AltroC4
            End Get
        End Property

        Public ReadOnly Property T25DiCuiColumn() As DataColumn
            Get
                Return Me.dcT25DiCui
            End Get
        End Property

        Public ReadOnly Property T25Column() As DataColumn
            Get
                Return Me.dcT25
            End Get
        End Property

        Public ReadOnly Property T26Column() As DataColumn
            Get
                Return Me.dcT26
            End Get
        End Property

        Public ReadOnly Property T27Column() As DataColumn
            Get
                Return Me.dcT27
            End Get
        End Property

        Public ReadOnly Property T28Column() As DataColumn
            Get
                Return Me.dcT28
            End Get
        End Property

        Public ReadOnly Property T29Column() As DataColumn
            Get
                Return Me.dcT29
            End Get
        End Property

        Public ReadOnly Property T30Column() As DataColumn
            Get
                Return Me.dcT30
            End Get
        End Property

        Public ReadOnly Property T31Column() As DataColumn
            Get
                Return Me.dcT31
            End Get
        End Property

        Public ReadOnly Property T32BarColumn() As DataColumn
            Get
                Return Me.dcT32Bar
            End Get
        End Property

        Public ReadOnly Property T32Column() As DataColumn
            Get
                Return Me.dcT32
            End Get
        End Property

        Public ReadOnly Property T33MinusvColumn() As DataColumn
            Get
                Return Me.dcT33Minusv
            End Get
        End Property

        Public ReadOnly Property T33Column() As DataColumn
            Get
                Return Me.dcT33
            End Get
        End Property

        Public ReadOnly Property T34Column() As DataColumn
            Get
                Return Me.dcT34
            End Get
        End Property

        Public ReadOnly Property T35DiCuiColumn() As DataColumn
            Get
                Return Me.dcT35DiCui
            End Get
        End Property

        Public ReadOnly Property T35Column() As DataColumn
            Get
                Return Me.dcT35
            End Get
        End Property

        Public ReadOnly Property T36Column() As DataColumn
            Get
                Return Me.dcT36
            End Get
        End Property

        Public ReadOnly Property T37Column() As DataColumn
            Get
                Return Me.dcT37
            End Get
        End Property

        Public ReadOnly Property T38Column() As DataColumn
            Get
                Return Me.dcT38
            End Get
        End Property

        Public ReadOnly Property T39Column() As DataColumn
            Get
                Return Me.dcT39
            End Get
        End Property

        Public ReadOnly Property NumModSezIIIColumn() As DataColumn
            Get
                Return Me.dcNumModSezIII
            End Get
        End Property

        Public ReadOnly Property T63MinusvColumn() As DataColumn
            Get
                Return Me.dcT63Minusv
            End Get
        End Property

        Public ReadOnly Property T63PlusvColumn() As DataColumn
            Get
                Return Me.dcT63Plusv
            End Get
        End Property

        Public ReadOnly Property T64_1Column() As DataColumn
            Get
                Return Me.dcT64_1
            End Get
        End Property

        Public ReadOnly Property T64_2Column() As DataColumn
            Get
                Return Me.dcT64_2
            End Get
        End Property

        Public ReadOnly Property T64_3Column() As DataColumn
            Get
                Return Me.dcT64_3
            End Get
        End Property

        Public ReadOnly Property T64_4Column() As DataColumn
            Get
                Return Me.dcT64_4
            End Get
        End Property

        Public ReadOnly Property T66Column() As DataColumn
            Get
                Return Me.dcT66
            End Get
        End Property

        Public ReadOnly Property T67Column() As DataColumn
            Get
                Return Me.dcT67
            End Get
        End Property

        Public ReadOnly Property T81DiCuiColumn() As DataColumn
            Get
                Return Me.dcT81DiCui
            End Get
        End Property

        Public ReadOnly Property T81Column() As DataColumn
            Get
                Return Me.dcT81
            End Get
        End Property

        Public ReadOnly Property T82DiCuiColumn() As DataColumn
            Get
                Return Me.dcT82DiCui
            End Get
        End Property

        Public ReadOnly Property T82Column() As DataColumn
            Get
                Return Me.dcT82
            End Get
        End Property

        Public ReadOnly Property T83_CostoColumn() As DataColumn
            Get
                Return Me.dcT83_Costo

            End Get
        End Property

        Public ReadOnly Property T83DiCuiColumn() As DataColumn
            Get
                Return Me.dcT83DiCui
            End Get
        End Property


        Public ReadOnly Property T83Column() As DataColumn
            Get
                Return Me.dcT83
            End Get
        End Property

        Public ReadOnly Property T84DiCuiColumn() As DataColumn
            Get
                Return Me.dcT84DiCui
            End Get
        End Property

        Public ReadOnly Property T84Column() As DataColumn
            Get
                Return Me.dcT84
            End Get
        End Property

        Public ReadOnly Property T85MinusvColumn() As DataColumn
            Get
                Return Me.dcT85Minusv
            End Get
        End Property

        Public ReadOnly Property T85Column() As DataColumn
            Get
                Return Me.dcT85
            End Get
        End Property

        Public ReadOnly Property Calc_T86Column() As DataColumn
            Get
                Return Me.dcCalc_T86
            End Get
        End Property


        Public ReadOnly Property T86Column() As DataColumn
            Get
                Return Me.dcT86
            End Get
        End Property

        Public ReadOnly Property T87Column() As DataColumn
            Get
                Return Me.dcT87
            End Get
        End Property

        Public ReadOnly Property T87TrustColumn() As DataColumn
            Get
                Return Me.dcT87Trust
            End Get
        End Property

        Public ReadOnly Property T88Column() As DataColumn
            Get
                Return Me.dcT88
            End Get
        End Property


        Public ReadOnly Property T103EccImpSostColumn() As DataColumn
            Get
                Return Me.dcT103EccImpSost
            End Get
        End Property

        Public ReadOnly Property T103c1Column() As DataColumn
            Get
                Return Me.dcT103c1
            End Get
        End Property

        Public ReadOnly Property T103c2Column() As DataColumn
            Get
                Return Me.dcT103c2
            End Get
        End Property

        Public ReadOnly Property T104Column() As DataColumn
            Get
                Return Me.dcT104
            End Get
        End Property

        Public ReadOnly Property NumModPartRColumn() As DataColumn
            Get
                Return Me.dcNumModPartR
            End Get
        End Property

        Public ReadOnly Property TotImpostaDaVersColumn() As DataColumn
            Get
                Return Me.dcTotImpostaDaVers
            End Get
        End Property

        Public ReadOnly Property RataI_NovColumn() As DataColumn
            Get
                Return Me.dcRataI_Nov
            End Get
        End Property

        Public ReadOnly Property RataII_NovColumn() As DataColumn
            Get
                Return Me.dcRataII_Nov
            End Get
        End Property

        Public ReadOnly Property RataIII_NovColumn() As DataColumn
            Get
                Return Me.dcRataIII_Nov
            End Get
        End Property


        Public ReadOnly Property Calc_T_MinusColumn() As DataColumn
            Get
                Return Me.dcCalc_T_Minus
            End Get
        End Property

        Public ReadOnly Property T92c1_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT92c1_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T92c2_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT92c2_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T92c3_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT92c3_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T92c4_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT92c4_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T92c1Column() As DataColumn
            Get
                Return Me.dcT92c1
            End Get
        End Property

        Public ReadOnly Property T92c2Column() As DataColumn
            Get
                Return Me.dcT92c2
            End Get
        End Property

        Public ReadOnly Property T92c3Column() As DataColumn
            Get
                Return Me.dcT92c3
            End Get
        End Property

        Public ReadOnly Property T92c4Column() As DataColumn
            Get
                Return Me.dcT92c4
            End Get
        End Property

        Public ReadOnly Property T92c5Column() As DataColumn
            Get
                Return Me.dcT92c5
            End Get
        End Property


        Public ReadOnly Property T93c1_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT93c1_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T93c2_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT93c2_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T93c3_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT93c3_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T93c4_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT93c4_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T93c1Column() As DataColumn
            Get
                Return Me.dcT93c1
            End Get
        End Property

        Public ReadOnly Property T93c2Column() As DataColumn
            Get
                Return Me.dcT93c2
            End Get
        End Property

        Public ReadOnly Property T93c3Column() As DataColumn
            Get
                Return Me.dcT93c3
            End Get
        End Property

        Public ReadOnly Property T93c4Column() As DataColumn
            Get
                Return Me.dcT93c4
            End Get
        End Property

        Public ReadOnly Property T93c5Column() As DataColumn
            Get
                Return Me.dcT93c5
            End Get
        End Property


        Public ReadOnly Property T94c1_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT94c1_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T94c2_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT94c2_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T94c3_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT94c3_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T94c4_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT94c4_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T94c1Column() As DataColumn
            Get
                Return Me.dcT94c1
            End Get
        End Property

        Public ReadOnly Property T94c2Column() As DataColumn
            Get
                Return Me.dcT94c2
            End Get
        End Property

        Public ReadOnly Property T94c3Column() As DataColumn
            Get
                Return Me.dcT94c3
            End Get
        End Property

        Public ReadOnly Property T94c4Column() As DataColumn
            Get
                Return Me.dcT94c4
            End Get
        End Property

        Public ReadOnly Property T94c5Column() As DataColumn
            Get
                Return Me.dcT94c5
            End Get
        End Property


        Public ReadOnly Property T95c1_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT95c1_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T95c2_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT95c2_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T95c3_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT95c3_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T95c4_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT95c4_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T95c1Column() As DataColumn
            Get
                Return Me.dcT95c1
            End Get
        End Property

        Public ReadOnly Property T95c2Column() As DataColumn
            Get
                Return Me.dcT95c2
            End Get
        End Property

        Public ReadOnly Property T95c3Column() As DataColumn
            Get
                Return Me.dcT95c3
            End Get
        End Property

        Public ReadOnly Property T95c4Column() As DataColumn
            Get
                Return Me.dcT95c4
            End Get
        End Property

        Public ReadOnly Property T95c5Column() As DataColumn
            Get
                Return Me.dcT95c5
            End Get
        End Property


        Public ReadOnly Property T96c1_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT96c1_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T96c2_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT96c2_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T96c3_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT96c3_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T96c4_Ecc_InsColumn() As DataColumn
            Get
                Return Me.dcT96c4_Ecc_Ins
            End Get
        End Property

        Public ReadOnly Property T96c1Column() As DataColumn
            Get
                Return Me.dcT96c1
            End Get
        End Property

        Public ReadOnly Property T96c2Column() As DataColumn
            Get
                Return Me.dcT96c2
            End Get
        End Property

        Public ReadOnly Property T96c3Column() As DataColumn
            Get
                Return Me.dcT96c3
            End Get
        End Property

        Public ReadOnly Property T96c4Column() As DataColumn
            Get
                Return Me.dcT96c4
            End Get
        End Property

        Public ReadOnly Property T96c5Column() As DataColumn
            Get
                Return Me.dcT96c5
            End Get
        End Property


        Public ReadOnly Property NumModCryptoColumn() As DataColumn
            Get
                Return Me.dcNumModCrypto
            End Get
        End Property

        Public ReadOnly Property TotImpDaVers_VIIIColumn() As DataColumn
            Get
                Return Me.dcTotImpDaVers_VIII
            End Get
        End Property

        Public ReadOnly Property RataI_IS_VIIIColumn() As DataColumn
            Get
                Return Me.dcRataI_IS_VIII
            End Get
        End Property

        Public ReadOnly Property RataII_2_VIIIColumn() As DataColumn
            Get
                Return Me.dcRataII_2_VIII
            End Get
        End Property

        Public ReadOnly Property RataIII_2_VIIIColumn() As DataColumn
            Get
                Return Me.dcRataIII_2_VIII
            End Get
        End Property

        Public ReadOnly Property Annota1Column() As DataColumn
            Get
                Return Me.dcAnnota1
            End Get
        End Property

        Public ReadOnly Property Annota2Column() As DataColumn
            Get
                Return Me.dcAnnota2
            End Get
        End Property

        Public ReadOnly Property Annota3Column() As DataColumn
            Get
                Return Me.dcAnnota3
            End Get
        End Property

        Public ReadOnly Property Annota4Column() As DataColumn
            Get
                Return Me.dcAnnota4
            End Get
        End Property

        Public ReadOnly Property Annota5Column() As DataColumn
            Get
                Return Me.dcAnnota5
            End Get
        End Property


        Public ReadOnly Property T31DiCuiColumn() As DataColumn
            Get
                Return Me.dcT31DiCui
            End Get

        End Property

        Public ReadOnly Property T32DiCuiColumn() As DataColumn
            Get
                Return Me.dcT32DiCui
            End Get

        End Property

        Public ReadOnly Property Calc_T34Column() As DataColumn
            Get
                Return Me.dcCalc_T34
            End Get
        End Property

        Public ReadOnly Property T102EccImpSostColumn() As DataColumn
            Get
                Return Me.dcT102EccImpSost
            End Get
        End Property

        Public ReadOnly Property T102c2Column() As DataColumn
            Get
                Return Me.dcT102c2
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


        ''' <summary>
        ''' Count is the number of rows in the table.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count includes rows marked Deleted until changes are accepted. Reading
                ' fields of such a row throws, so loops over Count must skip them.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As _750_109Row
            Get
                ' The index is zero-based over Rows, and the same Deleted rows are counted here.
                ' An index outside 0 to Count - 1 throws from the row collection.
                Return CType(Me.Rows(index), _750_109Row)
            End Get
        End Property


        Public Overrides Function Clone() As System.Data.DataTable
            ' The cast relies on the base Clone producing an instance of this table type.
            Dim cln As _750_109DataTable = CType(MyBase.Clone, _750_109DataTable)
            ' InitVars is run on the copy so that bridator column fields refer to the clone's own
            ' columns. It does not reuse the columns of the table it was cloned from. Without
            ' this, the copy's column properties would not be set up for the new table.
            cln.InitVars()
            Return cln
        End Function


        Public Function New_750_109Row() As _750_109Row
            ' NewRow gives a detached row with the table's schema. It is not in the table until
            ' Add_750_109Row is called.
            Return CType(Me.NewRow, _750_109Row)
        End Function

        Public Sub Remove_750_109Row(ByVal row As _750_109Row)
            ' Rows.Remove takes the row out of the collection at once. Unlike calling Delete on
            ' the row, nothing is left in the Deleted state for an update to pick up.
            Me.Rows.Remove(row)
        End Sub

        Public Sub Add_750_109Row(ByVal row As _750_109Row)
            ' Rows.Add throws if the row already belongs to this table or to another one. It also
            ' throws if the row breaks a constraint, such as a duplicate of the three key values
            ' when a primary key is defined.
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' The enumerator yields the rows as DataRow objects. A For Each over the table with a
            ' _750_109Row loop variable relies on the cast that NewRowFromBuilder makes valid.
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' Every row this table creates, whether through NewRow, Rows.Add of values or a fill,
            ' is built here as a _750_109Row. This is what lets Item, New_750_109Row and FindByKey
            ' cast without failing.
            Return New _750_109Row(builder)
        End Function


        Protected Overrides Function GetRowType() As System.Type
            ' ADO.NET uses this type when it creates typed row arrays for the table. It must stay
            ' in step with NewRowFromBuilder.
            Return GetType(_750_109Row)
        End Function


        ''' <summary>
        ''' A row is looked up by bridator full three-part key. Passing two parts or reordering them does
        ''' not find a partial match.
        ''' </summary>
        Public Function FindByKey(ByVal ChiavePadre As String, ByVal ChiaveCustom As String, ByVal Sys_NumArc As String) As _750_109Row
            ' Rows.Find needs a primary key of exactly three columns matching this order:
            ' ChiavePadre, ChiaveCustom, Sys_NumArc. If the table has no primary key, ADO.NET
            ' throws. If the key length differs, ADO.NET throws. If no row matches, Find returns
            ' Nothing and so does this method, so callers must test for Nothing.
            Return CType(Me.Rows.Find(New Object() {ChiavePadre, ChiaveCustom, Sys_NumArc}), _750_109Row)
        End Function

    End Class
#End Region

#Region "750_109Row"
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class _750_109Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' The constructor is Friend so rows are created only through the table's
        ''' NewRowFromBuilder, never directly by outside code.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The owning table is cached once at construction, so every accessor reaches bridator
            ' column through dt750_109 without casting Table again. A row always belongs to the
            ' table that built it, so this reference stays valid even after the row is removed.
            Me.dt750_109 = CType(Me.Table, _750_109DataTable)
        End Sub


        Public Property [FLAG]() As String
            Get
                ' The string accessors read and write through the base helpers, passing the column
                ' name along with the value. The column names are the ones the DataColumns carry,
                ' so renaming a column changes the name these helpers receive.
                Return Me.GetFieldString(Me(Me.dt750_109.FLAGColumn), Me.dt750_109.FLAGColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_109.FLAGColumn), value, Me.dt750_109.FLAGColumn.ColumnName)
            End Set
        End Property

        Public Property [DatVar]() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.DatVarColumn), Me.dt750_109.DatVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_109.DatVarColumn), value, Me.dt750_109.DatVarColumn.ColumnName)
            End Set
        End Property

        Public Property [OraVar]() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.OraVarColumn), Me.dt750_109.OraVarColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_109.OraVarColumn), value, Me.dt750_109.OraVarColumn.ColumnName)
            End Set
        End Property

        Public Property [FlagEdit]() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.FlagEditColumn), Me.dt750_109.FlagEditColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_109.FlagEditColumn), value, Me.dt750_109.FlagEditColumn.ColumnName)
            End Set
        End Property

        Public Property [ChiavePadre]() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.ChiavePadreColumn), Me.dt750_109.ChiavePadreColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_109.ChiavePadreColumn), value, Me.dt750_109.ChiavePadreColumn.ColumnName)
            End Set
        End Property

        Public Property [ChiaveCustom]() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.ChiaveCustomColumn), Me.dt750_109.ChiaveCustomColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_109.ChiaveCustomColumn), value, Me.dt750_109.ChiaveCustomColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Calc_T is stored as a Short and accepts only 0 or 1 on write. Reads are not checked, so
        ''' a value loaded into the column by other means is returned as stored.
        ''' </summary>
        Public Property [Calc_T]() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_109.Calc_TColumn), Me.dt750_109.Calc_TColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' The check is a substring test on the text "0|1", not a split on the bar. For a
                ' Short, only 0 and 1 match, because "-1", "10" and every other value are not
                ' substrings of it. Widening the allowed set means editing this string and keeping
                ' every option a distinct substring.
                If Not ("0|1").Contains(value.ToString) Then
                    ' A rejected value shows a message box and leaves the stored value as it was.
                    ' No exception is raised, so code that sets Calc_T cannot tell the write was
                    ' dropped except by reading it back.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_T della tabella 750_109", value.ToString))
                Else
                    ' Only 0 or 1 reach the column.
                    Me.SetField(Of Short)(Me(Me.dt750_109.Calc_TColumn), value, Me.dt750_109.Calc_TColumn.ColumnName)
                End If

            End Set
        End Property

        Public Property [ForzaQuadro]() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.ForzaQuadroColumn), Me.dt750_109.ForzaQuadroColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_109.ForzaQuadroColumn), value, Me.dt750_109.ForzaQuadroColumn.ColumnName)
            End Set
        End Property

        Public Property [T1DiCui]() As Long
            Get
                ' The parameterless getter always passes False as the last argument to
                ' GetFieldlong. Callers that need True must use the overload below.
                Return Me.GetFieldlong(Me(Me.dt750_109.T1DiCuiColumn), Me.dt750_109.T1DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The setter writes the Long as given. The bolNegative argument used on reads
                ' plays no part when storing.
                Me.SetField(Of Long)(Me(Me.dt750_109.T1DiCuiColumn), value, Me.dt750_109.T1DiCuiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload takes bolNegative and hands it to GetFieldlong unchanged. It is read-only,
        ''' so writes always go through the parameterless property. The same pair of forms is
        ''' repeated for T1, T2DiCui and T2.
        ''' </summary>
        Public ReadOnly Property [T1DiCui](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T1DiCuiColumn), Me.dt750_109.T1DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [T1]() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T1Column), Me.dt750_109.T1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_109.T1Column), value, Me.dt750_109.T1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [T1](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T1Column), Me.dt750_109.T1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property [T2DiCui]() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T2DiCuiColumn), Me.dt750_109.T2DiCuiColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_109.T2DiCuiColumn), value, Me.dt750_109.T2DiCuiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [T2DiCui](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T2DiCuiColumn), Me.dt750_109.T2DiCuiColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' T2CostoRid and T2CostoAff are read and written as String through GetFieldString and
        ''' SetField(Of String). They have no bolNegative overload, unlike the Long amount
        ''' properties around them.
        ''' </summary>
        Public Property [T2CostoRid]() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.T2CostoRidColumn), Me.dt750_109.T2CostoRidColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_109.T2CostoRidColumn), value, Me.dt750_109.T2CostoRidColumn.ColumnName)
            End Set
        End Property

        Public Property [T2CostoAff]() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_109.T2CostoAffColumn), Me.dt750_109.T2CostoAffColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Of String)(Me(Me.dt750_109.T2CostoAffColumn), value, Me.dt750_109.T2CostoAffColumn.ColumnName)
            End Set
        End Property

        Public Property [T2]() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T2Column), Me.dt750_109.T2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_109.T2Column), value, Me.dt750_109.T2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property [T2](ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_109.T2Column), Me.dt750_109.T2Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class
#End Region

End Class
