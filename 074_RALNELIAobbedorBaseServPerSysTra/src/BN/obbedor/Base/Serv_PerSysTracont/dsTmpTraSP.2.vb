Imports RALNELIA.obbedor.Base.Serv_PerSysTracont
Namespace Global.BN.obbedor.Base.Serv_PerSysTracont
Partial Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class X804REDataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Each Column property returns the DataColumn for one field, for use with the row indexer,
        ''' with filters or with binding.
        ''' </summary>
        Public ReadOnly Property X804_DB7502024TCOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_DB7502024TCO
            End Get
        End Property

        Public ReadOnly Property X804_FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_FLAG
            End Get
        End Property

        Public ReadOnly Property X804_ChiaveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_Chiave
            End Get
        End Property

        Public ReadOnly Property X804_CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_CodFis
            End Get
        End Property

        Public ReadOnly Property X804_SubInsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_SubIns
            End Get
        End Property

        Public ReadOnly Property X804_IniPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_IniPer
            End Get
        End Property

        Public ReadOnly Property X804_FinPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_FinPer
            End Get
        End Property

        Public ReadOnly Property X804_SimulazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_Simulazione
            End Get
        End Property

        Public ReadOnly Property X804_TipoDichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_TipoDich
            End Get
        End Property

        Public ReadOnly Property X804_VarConOrdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_VarConOrd
            End Get
        End Property

        Public ReadOnly Property X804_ConOrdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_ConOrd
            End Get
        End Property

        Public ReadOnly Property X804_RipCodifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_RipCodif
            End Get
        End Property

        Public ReadOnly Property X804_E1DesAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E1DesAt
            End Get
        End Property

        Public ReadOnly Property X804_E1CodifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E1Codif
            End Get
        End Property

        Public ReadOnly Property X804_TraStudiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_TraStudi
            End Get
        End Property

        Public ReadOnly Property X804_E1CauseStuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E1CauseStu
            End Get
        End Property

        Public ReadOnly Property X804_VarAttEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_VarAttE
            End Get
        End Property

        Public ReadOnly Property X804_CodComAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_CodComAt
            End Get
        End Property

        Public ReadOnly Property X804_ComAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_ComAt
            End Get
        End Property

        Public ReadOnly Property X804_ProAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_ProAt
            End Get
        End Property

        Public ReadOnly Property X804_IndAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_IndAt
            End Get
        End Property

        Public ReadOnly Property X804_CapAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_CapAt
            End Get
        End Property

        Public ReadOnly Property X804_AmmRitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_AmmRit
            End Get
        End Property

        Public ReadOnly Property X804_E2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E2
            End Get
        End Property

        Public ReadOnly Property X804_E3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E3
            End Get
        End Property

        Public ReadOnly Property X804_E4Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E4
            End Get
        End Property

        Public ReadOnly Property X804_E5AltroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E5Altro
            End Get
        End Property

        Public ReadOnly Property X804_E7QuoteAmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E7QuoteAmm
            End Get
        End Property

        Public ReadOnly Property X804_Filler01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_Filler01
            End Get
        End Property

        Public ReadOnly Property X804_Filler02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_Filler02
            End Get
        End Property

        Public ReadOnly Property X804_E7MaggColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E7Magg
            End Get
        End Property

        Public ReadOnly Property X804_E7Magg_29Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E7Magg_29
            End Get
        End Property

        Public ReadOnly Property X804_E8CanoniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E8Canoni
            End Get
        End Property

        Public ReadOnly Property X804_E8MaggColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E8Magg
            End Get
        End Property

        Public ReadOnly Property X804_E8Magg_29Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E8Magg_29
            End Get
        End Property

        Public ReadOnly Property X804_E9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E9
            End Get
        End Property

        Public ReadOnly Property X804_E10AltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E10Altre
            End Get
        End Property

        Public ReadOnly Property X804_E10AmmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E10Amm
            End Get
        End Property

        Public ReadOnly Property X804_E11Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E11
            End Get
        End Property

        Public ReadOnly Property X804_E11CoCoCoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E11CoCoCo
            End Get
        End Property

        Public ReadOnly Property X804_Filler03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_Filler03
            End Get
        End Property

        Public ReadOnly Property X804_E12Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E12
            End Get
        End Property

        Public ReadOnly Property X804_E12DiCuiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E12DiCui
            End Get
        End Property

        Public ReadOnly Property X804_E13Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E13
            End Get
        End Property

        Public ReadOnly Property X804_E14Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E14
            End Get
        End Property

        Public ReadOnly Property X804_E15AltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E15Altre
            End Get
        End Property

        Public ReadOnly Property X804_E15c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E15c2
            End Get
        End Property

        Public ReadOnly Property X804_E16AlbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E16Alb
            End Get
        End Property

        Public ReadOnly Property X804_E16AltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E16Altre
            End Get
        End Property

        Public ReadOnly Property X804_E17Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E17
            End Get
        End Property

        Public ReadOnly Property X804_E17AlbManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E17AlbMan
            End Get
        End Property

        Public ReadOnly Property X804_E17ServManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E17ServMan
            End Get
        End Property

        Public ReadOnly Property X804_E18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E18
            End Get
        End Property

        Public ReadOnly Property X804_E19CostiCarbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E19CostiCarb
            End Get
        End Property

        Public ReadOnly Property X804_E19AltreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E19Altre
            End Get
        End Property

        Public ReadOnly Property X804_Filler04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_Filler04
            End Get
        End Property

        Public ReadOnly Property X804_Filler05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_Filler05
            End Get
        End Property

        Public ReadOnly Property X804_E19c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E19c3
            End Get
        End Property

        Public ReadOnly Property X804_C_TipoTrasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_TipoTras
            End Get
        End Property

        Public ReadOnly Property X804_C_GGCalc_18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_GGCalc_18
            End Get
        End Property

        Public ReadOnly Property X804_C_GGPeriodo_18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_GGPeriodo_18
            End Get
        End Property

        Public ReadOnly Property X804_C_GGCalc_19Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_GGCalc_19
            End Get
        End Property

        Public ReadOnly Property X804_C_GGPeriodo_19Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_GGPeriodo_19
            End Get
        End Property

        Public ReadOnly Property X804_C_GGCalc_20Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_GGCalc_20
            End Get
        End Property

        Public ReadOnly Property X804_C_GGPeriodo_20Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_GGPeriodo_20
            End Get
        End Property

        Public ReadOnly Property X804_C_GGCalc_21Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_GGCalc_21
            End Get
        End Property

        Public ReadOnly Property X804_C_GGPeriodo_21Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_GGPeriodo_21
            End Get
        End Property

        Public ReadOnly Property X804_C_GGCalc_22Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_GGCalc_22
            End Get
        End Property

        Public ReadOnly Property X804_C_GGPeriodo_22Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_GGPeriodo_22
            End Get
        End Property

        Public ReadOnly Property X804_C_Cos5_18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_Cos5_18
            End Get
        End Property

        Public ReadOnly Property X804_C_Cos5_19Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_Cos5_19
            End Get
        End Property

        Public ReadOnly Property X804_C_Cos5_20Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_Cos5_20
            End Get
        End Property

        Public ReadOnly Property X804_C_Cos5_21Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_Cos5_21
            End Get
        End Property

        Public ReadOnly Property X804_C_Cos5_22Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_Cos5_22
            End Get
        End Property

        Public ReadOnly Property X804_C_Cos5_23Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_Cos5_23
            End Get
        End Property

        Public ReadOnly Property X804_C_Spe5_18Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_Spe5_18
            End Get
        End Property

        Public ReadOnly Property X804_C_Spe5_19Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_Spe5_19
            End Get
        End Property

        Public ReadOnly Property X804_C_Spe5_20Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_Spe5_20
            End Get
        End Property

        Public ReadOnly Property X804_C_Spe5_21Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_Spe5_21
            End Get
        End Property

        Public ReadOnly Property X804_C_Spe5_22Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_Spe5_22
            End Get
        End Property

        Public ReadOnly Property X804_C_Spe5_23Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_C_Spe5_23
            End Get
        End Property

        Public ReadOnly Property X804_S24_c1NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_S24_c1Num
            End Get
        End Property

        Public ReadOnly Property X804_S24_c2ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_S24_c2Imp
            End Get
        End Property

        Public ReadOnly Property X804_S24_c3NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_S24_c3Num
            End Get
        End Property

        Public ReadOnly Property X804_S24_c4ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_S24_c4Imp
            End Get
        End Property

        Public ReadOnly Property X804_S25_c1NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_S25_c1Num
            End Get
        End Property

        Public ReadOnly Property X804_S25_c2ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_S25_c2Imp
            End Get
        End Property

        Public ReadOnly Property X804_S25_c3NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_S25_c3Num
            End Get
        End Property

        Public ReadOnly Property X804_S25_c4ImpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_S25_c4Imp
            End Get
        End Property

        Public ReadOnly Property X804_Filler07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_Filler07
            End Get
        End Property

        Public ReadOnly Property X804_Filler08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_Filler08
            End Get
        End Property

        Public ReadOnly Property X804_EsenteIvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_EsenteIva
            End Get
        End Property

        Public ReadOnly Property X804_VolAffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_VolAff
            End Get
        End Property

        Public ReadOnly Property X804_AltreOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_AltreOp
            End Get
        End Property

        Public ReadOnly Property X804_G17_StudiBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_G17_StudiB
            End Get
        End Property

        Public ReadOnly Property X804_IvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_Iva
            End Get
        End Property

        Public ReadOnly Property X804_SplitPaymentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_SplitPayment
            End Get
        End Property

        Public ReadOnly Property X804_IvaDiCuiAnniPrecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_IvaDiCuiAnniPrec
            End Get
        End Property

        Public ReadOnly Property X804_IvaDiCuiAnnoCorrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_IvaDiCuiAnnoCorr
            End Get
        End Property

        Public ReadOnly Property X804_G19_StudiCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_G19_StudiC
            End Get
        End Property

        Public ReadOnly Property X804_AltraIvaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_AltraIva
            End Get
        End Property

        Public ReadOnly Property X804_Filler06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_Filler06
            End Get
        End Property

        Public ReadOnly Property X804_H_ValBeniStrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_H_ValBeniStr
            End Get
        End Property

        Public ReadOnly Property X804_Filler09Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_Filler09
            End Get
        End Property

        Public ReadOnly Property X804_E18AColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX804_E18A
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                ' Same as Rows.Count, so rows in Deleted state are still counted until changes are
                ' accepted.
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As X804RERow
            Get
                ' The index is a position in Rows, not a key. An index outside 0 to Count - 1
                ' throws.
                Return CType(Me.Rows(index), X804RERow)
            End Get
        End Property

        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone copies the schema without rows and creates the copy with the same
            ' runtime type, so the cast to X804REDataTable holds.
            Dim cln As X804REDataTable = CType(MyBase.Clone, X804REDataTable)
            ' The copy runs bridator own InitVars, so anything set up there refers to the copy and not
            ' to this table.
            cln.InitVars()
            Return cln
        End Function

        Public Function NewX804RERow() As X804RERow
            ' The new row holds column defaults and stays detached until it is passed to
            ' AddX804RERow.
            Return CType(Me.NewRow, X804RERow)
        End Function

        Public Sub RemoveX804RERow(ByVal row As X804RERow)
            ' Rows.Remove drops the row outright instead of marking it Deleted, so the removal
            ' does not reach a later update through a data adapter.
            Me.Rows.Remove(row)
        End Sub

        Public Sub AddX804RERow(ByVal row As X804RERow)
            ' Throws if the row already belongs to this table or another one. Create rows with
            ' NewX804RERow.
            Me.Rows.Add(row)
        End Sub

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Items come out typed as Object; cast each one to X804RERow.
            Return Me.Rows.GetEnumerator
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row this table creates is an X804RERow, which lets Item and NewX804RERow cast
            ' without failing.
            Return New X804RERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            ' Must name the same type that NewRowFromBuilder returns.
            Return GetType(X804RERow)
        End Function

        Public ReadOnly Property ExtTipoCampoOrg(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                ' A missing key gives Nothing, which CInt turns into 0. A non-numeric value
                ' throws.
                Return CInt(dc.ExtendedProperties("ExtTipoCampoOrg"))
            End Get
        End Property

        Public ReadOnly Property ExtLenCampoOrg(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                ' As above: a missing key reads as 0, and a non-numeric value throws.
                Return CInt(dc.ExtendedProperties("ExtLenCampoOrg"))
            End Get
        End Property

        Public ReadOnly Property ExtLenDec(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                ' As above: a missing key reads as 0, and a non-numeric value throws.
                Return CInt(dc.ExtendedProperties("ExtLenDec"))
            End Get
        End Property

        Public ReadOnly Property ExtTipoValidita(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                ' As above: a missing key reads as 0, and a non-numeric value throws.
                Return CInt(dc.ExtendedProperties("ExtTipoValidita"))
            End Get
        End Property

        Public ReadOnly Property RetLenTab() As Integer
            Get
                ' Fixed constant. It is not computed from the columns, so changing a field length
                ' leaves it unchanged.
                Return 925
            End Get
        End Property

        Public ReadOnly Property ExtDescrizioneOrg(ByVal dc As Global.System.Data.DataColumn) As String
            Get
                ' A missing key returns Nothing, not "".
                Return CStr(dc.ExtendedProperties("ExtDescrizioneOrg"))
            End Get
        End Property
    End Class

    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class X804RERow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Typed row for the table. Getters never surface a cast failure: a null cell reads as "",
        ''' False, 0 or a zero-tick Date. Setters store that same default as DBNull, so null and the
        ''' default value are a single state.
        ''' </summary>
        Private dtX804RE As X804REDataTable

        ''' <summary>
        ''' Rows reach this constructor through NewRowFromBuilder. The cast fails if the row's table
        ''' is not an X804REDataTable. The cached table is what every property below reads bridator
        ''' columns through.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dtX804RE = CType(Me.Table, X804REDataTable)
        End Sub

        Public Property X804_DB7502024TCO() As String
            Get
                Try
                    ' Only InvalidCastException is caught, which is what VB raises when converting
                    ' DBNull to String, so a null cell reads as "". Other errors still propagate,
                    ' such as reading a row in Deleted state.
                    Return CType(Me(Me.dtX804RE.X804_DB7502024TCOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Return CType("", String)
                End Try
            End Get
            Set(ByVal value As String)
                If value = "" Then Me(Me.dtX804RE.X804_DB7502024TCOColumn) = Global.System.Convert.DBNull Else Me(Me.dtX804RE.X804_DB7502024TCOColumn) = Left(value, 0)
            End Set
        End Property

        Public Property X804_FLAG() As String
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_FLAGColumn), String)
                Catch e As Global.System.InvalidCastException
                    Return CType("", String)
                End Try
            End Get
            Set(ByVal value As String)
                ' Only the first character is kept: "SN" is stored as "S".
                If value = "" Then Me(Me.dtX804RE.X804_FLAGColumn) = Global.System.Convert.DBNull Else Me(Me.dtX804RE.X804_FLAGColumn) = Left(value, 1)
            End Set
        End Property

        Public Property X804_Chiave() As String
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_ChiaveColumn), String)
                Catch e As Global.System.InvalidCastException
                    Return CType("", String)
                End Try
            End Get
            Set(ByVal value As String)
                ' Two characters are kept: "ABC" becomes "AB".
                If value = "" Then Me(Me.dtX804RE.X804_ChiaveColumn) = Global.System.Convert.DBNull Else Me(Me.dtX804RE.X804_ChiaveColumn) = Left(value, 2)
            End Set
        End Property

        Public Property X804_CodFis() As String
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_CodFisColumn), String)
                Catch e As Global.System.InvalidCastException
                    Return CType("", String)
                End Try
            End Get
            Set(ByVal value As String)
                ' Values longer than 11 characters are cut: "ABCDEFGHIJKLM" is stored as
                ' "ABCDEFGHIJK". Shorter values are kept whole. A Nothing string compares equal to
                ' "" in VB, so it also becomes DBNull.
                If value = "" Then Me(Me.dtX804RE.X804_CodFisColumn) = Global.System.Convert.DBNull Else Me(Me.dtX804RE.X804_CodFisColumn) = Left(value, 11)
            End Set
        End Property

        Public Property X804_SubIns() As String
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_SubInsColumn), String)
                Catch e As Global.System.InvalidCastException
                    Return CType("", String)
                End Try
            End Get
            Set(ByVal value As String)
                ' Only the first character is kept; an empty or Nothing value becomes DBNull.
                If value = "" Then Me(Me.dtX804RE.X804_SubInsColumn) = Global.System.Convert.DBNull Else Me(Me.dtX804RE.X804_SubInsColumn) = Left(value, 1)
            End Set
        End Property

        Public Property X804_IniPer() As Date
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_IniPerColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set(ByVal value As Date)
                ' New Date(0) is DateTime.MinValue (zero ticks) and means "no date". It is stored
                ' as DBNull, and a null cell reads back as the same value.
                If value = New Date(0) Then Me(Me.dtX804RE.X804_IniPerColumn) = Global.System.Convert.DBNull Else Me(Me.dtX804RE.X804_IniPerColumn) = value
            End Set
        End Property

        Public Property X804_FinPer() As Date
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_FinPerColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set(ByVal value As Date)
                If value = New Date(0) Then Me(Me.dtX804RE.X804_FinPerColumn) = Global.System.Convert.DBNull Else Me(Me.dtX804RE.X804_FinPerColumn) = value
            End Set
        End Property

        Public Property X804_Simulazione() As Boolean
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_SimulazioneColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(False, Boolean)
                End Try
            End Get
            Set(ByVal value As Boolean)
                ' False is never stored. It becomes DBNull and reads back as False through the
                ' caught cast. A filter or query on this column must test for null, not for False.
                If value = False Then Me(Me.dtX804RE.X804_SimulazioneColumn) = Global.System.Convert.DBNull Else Me(Me.dtX804RE.X804_SimulazioneColumn) = value
            End Set
        End Property

        Public Property X804_TipoDich() As String
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_TipoDichColumn), String)
                Catch e As Global.System.InvalidCastException
                    Return CType("", String)
                End Try
            End Get
            Set(ByVal value As String)
                ' Only the first character is kept; an empty or Nothing value becomes DBNull.
                If value = "" Then Me(Me.dtX804RE.X804_TipoDichColumn) = Global.System.Convert.DBNull Else Me(Me.dtX804RE.X804_TipoDichColumn) = Left(value, 1)
            End Set
        End Property

        Public Property X804_VarConOrd() As Boolean
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_VarConOrdColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(False, Boolean)
                End Try
            End Get
            Set(ByVal value As Boolean)
                If value = False Then Me(Me.dtX804RE.X804_VarConOrdColumn) = Global.System.Convert.DBNull Else Me(Me.dtX804RE.X804_VarConOrdColumn) = value
            End Set
        End Property

        Public Property X804_ConOrd() As Boolean
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_ConOrdColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(False, Boolean)
                End Try
            End Get
            Set(ByVal value As Boolean)
                If value = False Then Me(Me.dtX804RE.X804_ConOrdColumn) = Global.System.Convert.DBNull Else Me(Me.dtX804RE.X804_ConOrdColumn) = value
            End Set
        End Property

        Public Property X804_RipCodif() As Boolean
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_RipCodifColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(False, Boolean)
                End Try
            End Get
            Set(ByVal value As Boolean)
                If value = False Then Me(Me.dtX804RE.X804_RipCodifColumn) = Global.System.Convert.DBNull Else Me(Me.dtX804RE.X804_RipCodifColumn) = value
            End Set
        End Property

        Public Property X804_E1DesAt() As String
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_E1DesAtColumn), String)
                Catch e As Global.System.InvalidCastException
                    Return CType("", String)
                End Try
            End Get
            Set(ByVal value As String)
                ' Cut to 46 characters, so a 50-character text loses bridator last 4.
                If value = "" Then Me(Me.dtX804RE.X804_E1DesAtColumn) = Global.System.Convert.DBNull Else Me(Me.dtX804RE.X804_E1DesAtColumn) = Left(value, 46)
            End Set
        End Property

        Public Property X804_E1Codif() As String
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_E1CodifColumn), String)
                Catch e As Global.System.InvalidCastException
                    Return CType("", String)
                End Try
            End Get
            Set(ByVal value As String)
                ' Cut to 6 characters: "1234567" becomes "123456".
                If value = "" Then Me(Me.dtX804RE.X804_E1CodifColumn) = Global.System.Convert.DBNull Else Me(Me.dtX804RE.X804_E1CodifColumn) = Left(value, 6)
            End Set
        End Property

        Public Property X804_TraStudi() As Boolean
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_TraStudiColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(False, Boolean)
                End Try
            End Get
            Set(ByVal value As Boolean)
                If value = False Then Me(Me.dtX804RE.X804_TraStudiColumn) = Global.System.Convert.DBNull Else Me(Me.dtX804RE.X804_TraStudiColumn) = value
            End Set
        End Property

        Public Property X804_E1CauseStu() As Decimal
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_E1CauseStuColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0, Decimal)
                End Try
            End Get
            Set(ByVal value As Decimal)
                ' A zero amount is stored as DBNull, so once written, a real zero and a missing
                ' value cannot be told apart. Both read back as 0.
                If value = 0 Then Me(Me.dtX804RE.X804_E1CauseStuColumn) = Global.System.Convert.DBNull Else Me(Me.dtX804RE.X804_E1CauseStuColumn) = value
            End Set
        End Property

        Public Property X804_VarAttE() As Boolean
            Get
                Try
                    Return CType(Me(Me.dtX804RE.X804_VarAttEColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(False, Boolean)
                End Try
            End Get
            Set(ByVal value As Boolean)
                If value = False Then Me(Me.dtX804RE.X804_VarAttEColumn) = Global.System.Convert.DBNull Else Me(Me.dtX804RE.X804_VarAttEColumn) = value
            End Set
        End Property

    End Class


End Class
End Namespace
