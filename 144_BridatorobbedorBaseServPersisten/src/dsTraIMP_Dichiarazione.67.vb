Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_088Row
        Inherits DataRowBase

        Public Property LasRT_Ord() As String
            Get
                ' Me.Item(column) throws ArgumentException if the column does not belong to
                ' this row's table, and DeletedRowInaccessibleException if the row has been
                ' deleted. The column name is passed to the helper as a separate argument. All
                ' getters below follow this shape.
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.LasRT_OrdColumn), Me.dtIMP_088.LasRT_OrdColumn.ColumnName)
            End Get
            Set(value As String)
                ' The setter reads the current value with Me.Item before calling SetField and
                ' passes it along with the new one. On a row in the Deleted state that read
                ' throws, so nothing is written. Every setter in this class follows this
                ' shape.
                Me.SetField(Me.Item(Me.dtIMP_088.LasRT_OrdColumn), value, Me.dtIMP_088.LasRT_OrdColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Counters are typed Short, so they hold -32768 to 32767. A wider value fails in the
        ''' conversion to Short before the setter body runs. No other range check is made here.
        ''' </summary>
        Public Property NumS_L1() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_088.NumS_L1Column), Me.dtIMP_088.NumS_L1Column.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me.Item(Me.dtIMP_088.NumS_L1Column), value, Me.dtIMP_088.NumS_L1Column.ColumnName)
            End Set
        End Property

        Public Property NumS_L2() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_088.NumS_L2Column), Me.dtIMP_088.NumS_L2Column.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me.Item(Me.dtIMP_088.NumS_L2Column), value, Me.dtIMP_088.NumS_L2Column.ColumnName)
            End Set
        End Property

        Public Property NumS_L4() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_088.NumS_L4Column), Me.dtIMP_088.NumS_L4Column.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me.Item(Me.dtIMP_088.NumS_L4Column), value, Me.dtIMP_088.NumS_L4Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The Yes, No and UnNec answers are three independent String columns. Nothing in this
        ''' class stops more than one of them being set, or all three being left empty.
        ''' </summary>
        Public Property ChkLst_PartYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_PartYesColumn), Me.dtIMP_088.ChkLst_PartYesColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_PartYesColumn), value, Me.dtIMP_088.ChkLst_PartYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_PartNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_PartNoColumn), Me.dtIMP_088.ChkLst_PartNoColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_PartNoColumn), value, Me.dtIMP_088.ChkLst_PartNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_PartUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_PartUnNecColumn), Me.dtIMP_088.ChkLst_PartUnNecColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_PartUnNecColumn), value, Me.dtIMP_088.ChkLst_PartUnNecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Message status values are plain Short numbers. This class gives them no meaning and
        ''' does not restrict them to a set of codes.
        ''' </summary>
        Public Property StatoMessaggiRedd() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_088.StatoMessaggiReddColumn), Me.dtIMP_088.StatoMessaggiReddColumn.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me.Item(Me.dtIMP_088.StatoMessaggiReddColumn), value, Me.dtIMP_088.StatoMessaggiReddColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The BilChius answers work the same way as the Part group: three separate columns
        ''' with no mutual check.
        ''' </summary>
        Public Property ChkLst_BilChiusYes() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_BilChiusYesColumn), Me.dtIMP_088.ChkLst_BilChiusYesColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_BilChiusYesColumn), value, Me.dtIMP_088.ChkLst_BilChiusYesColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_BilChiusNo() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_BilChiusNoColumn), Me.dtIMP_088.ChkLst_BilChiusNoColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_BilChiusNoColumn), value, Me.dtIMP_088.ChkLst_BilChiusNoColumn.ColumnName)
            End Set
        End Property

        Public Property ChkLst_BilChiusUnNec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.ChkLst_BilChiusUnNecColumn), Me.dtIMP_088.ChkLst_BilChiusUnNecColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.ChkLst_BilChiusUnNecColumn), value, Me.dtIMP_088.ChkLst_BilChiusUnNecColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The date and time are held as plain strings with no parsing or format check here, so
        ''' any text is accepted. Setting Var_DataBilChius leaves Var_OraBilChius unchanged, so
        ''' callers must update both to keep the pair consistent.
        ''' </summary>
        Public Property Var_DataBilChius() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.Var_DataBilChiusColumn), Me.dtIMP_088.Var_DataBilChiusColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.Var_DataBilChiusColumn), value, Me.dtIMP_088.Var_DataBilChiusColumn.ColumnName)
            End Set
        End Property

        Public Property Var_OraBilChius() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.Var_OraBilChiusColumn), Me.dtIMP_088.Var_OraBilChiusColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.Var_OraBilChiusColumn), value, Me.dtIMP_088.Var_OraBilChiusColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' DatImpCorr, OraImpCorr and SiglaOpImpCorr are written independently. Nothing here
        ''' keeps a correction's date, time and operator initials in step, or checks their
        ''' format.
        ''' </summary>
        Public Property DatImpCorr() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.DatImpCorrColumn), Me.dtIMP_088.DatImpCorrColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.DatImpCorrColumn), value, Me.dtIMP_088.DatImpCorrColumn.ColumnName)
            End Set
        End Property

        Public Property OraImpCorr() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.OraImpCorrColumn), Me.dtIMP_088.OraImpCorrColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.OraImpCorrColumn), value, Me.dtIMP_088.OraImpCorrColumn.ColumnName)
            End Set
        End Property

        Public Property SiglaOpImpCorr() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.SiglaOpImpCorrColumn), Me.dtIMP_088.SiglaOpImpCorrColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.SiglaOpImpCorrColumn), value, Me.dtIMP_088.SiglaOpImpCorrColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The C_OldQua codes are stored as given, with no length or value check in this class.
        ''' Any limit comes only from the column definition in the table.
        ''' </summary>
        Public Property C_OldQuaTR() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.C_OldQuaTRColumn), Me.dtIMP_088.C_OldQuaTRColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.C_OldQuaTRColumn), value, Me.dtIMP_088.C_OldQuaTRColumn.ColumnName)
            End Set
        End Property

        Public Property C_OldQuaRK() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.C_OldQuaRKColumn), Me.dtIMP_088.C_OldQuaRKColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.C_OldQuaRKColumn), value, Me.dtIMP_088.C_OldQuaRKColumn.ColumnName)
            End Set
        End Property

        Public Property C_OldQuaRU() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.C_OldQuaRUColumn), Me.dtIMP_088.C_OldQuaRUColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.C_OldQuaRUColumn), value, Me.dtIMP_088.C_OldQuaRUColumn.ColumnName)
            End Set
        End Property

        Public Property C_OldQuaCE() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.C_OldQuaCEColumn), Me.dtIMP_088.C_OldQuaCEColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.C_OldQuaCEColumn), value, Me.dtIMP_088.C_OldQuaCEColumn.ColumnName)
            End Set
        End Property

        Public Property C_OldQuaRH() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.C_OldQuaRHColumn), Me.dtIMP_088.C_OldQuaRHColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.C_OldQuaRHColumn), value, Me.dtIMP_088.C_OldQuaRHColumn.ColumnName)
            End Set
        End Property

        Public Property C_OldQuaRL() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.C_OldQuaRLColumn), Me.dtIMP_088.C_OldQuaRLColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.C_OldQuaRLColumn), value, Me.dtIMP_088.C_OldQuaRLColumn.ColumnName)
            End Set
        End Property

        Public Property C_OldQuaRT() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.C_OldQuaRTColumn), Me.dtIMP_088.C_OldQuaRTColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.C_OldQuaRTColumn), value, Me.dtIMP_088.C_OldQuaRTColumn.ColumnName)
            End Set
        End Property

        Public Property C_OldQuaRJ() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtIMP_088.C_OldQuaRJColumn), Me.dtIMP_088.C_OldQuaRJColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me.Item(Me.dtIMP_088.C_OldQuaRJColumn), value, Me.dtIMP_088.C_OldQuaRJColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each section has bridator own status column, so changing one leaves the others as they
        ''' were. Resetting all of them means writing each property in turn.
        ''' </summary>
        Public Property StatoMessaggiIMP() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_088.StatoMessaggiIMPColumn), Me.dtIMP_088.StatoMessaggiIMPColumn.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me.Item(Me.dtIMP_088.StatoMessaggiIMPColumn), value, Me.dtIMP_088.StatoMessaggiIMPColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiANA() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_088.StatoMessaggiANAColumn), Me.dtIMP_088.StatoMessaggiANAColumn.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me.Item(Me.dtIMP_088.StatoMessaggiANAColumn), value, Me.dtIMP_088.StatoMessaggiANAColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiTER() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_088.StatoMessaggiTERColumn), Me.dtIMP_088.StatoMessaggiTERColumn.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me.Item(Me.dtIMP_088.StatoMessaggiTERColumn), value, Me.dtIMP_088.StatoMessaggiTERColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiFAB() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_088.StatoMessaggiFABColumn), Me.dtIMP_088.StatoMessaggiFABColumn.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me.Item(Me.dtIMP_088.StatoMessaggiFABColumn), value, Me.dtIMP_088.StatoMessaggiFABColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiFG() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_088.StatoMessaggiFGColumn), Me.dtIMP_088.StatoMessaggiFGColumn.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me.Item(Me.dtIMP_088.StatoMessaggiFGColumn), value, Me.dtIMP_088.StatoMessaggiFGColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiPLU() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_088.StatoMessaggiPLUColumn), Me.dtIMP_088.StatoMessaggiPLUColumn.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me.Item(Me.dtIMP_088.StatoMessaggiPLUColumn), value, Me.dtIMP_088.StatoMessaggiPLUColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiSOP() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_088.StatoMessaggiSOPColumn), Me.dtIMP_088.StatoMessaggiSOPColumn.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me.Item(Me.dtIMP_088.StatoMessaggiSOPColumn), value, Me.dtIMP_088.StatoMessaggiSOPColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiSPE() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_088.StatoMessaggiSPEColumn), Me.dtIMP_088.StatoMessaggiSPEColumn.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me.Item(Me.dtIMP_088.StatoMessaggiSPEColumn), value, Me.dtIMP_088.StatoMessaggiSPEColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiSPP() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_088.StatoMessaggiSPPColumn), Me.dtIMP_088.StatoMessaggiSPPColumn.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me.Item(Me.dtIMP_088.StatoMessaggiSPPColumn), value, Me.dtIMP_088.StatoMessaggiSPPColumn.ColumnName)
            End Set
        End Property

        Public Property StatoMessaggiSPS() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_088.StatoMessaggiSPSColumn), Me.dtIMP_088.StatoMessaggiSPSColumn.ColumnName)
            End Get
            Set(value As Short)
                Me.SetField(Me.Item(Me.dtIMP_088.StatoMessaggiSPSColumn), value, Me.dtIMP_088.StatoMessaggiSPSColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
