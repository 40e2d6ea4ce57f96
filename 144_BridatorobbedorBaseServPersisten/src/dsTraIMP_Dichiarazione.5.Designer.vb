Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
	Inherits DataSetBase
	
    Partial Public Class _IMP_016Row
        Inherits DataRowBase

        Public Property CoCoCo_PagPer As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.CoCoCo_PagPerColumn), dtIMP_016.CoCoCo_PagPerColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.CoCoCo_PagPerColumn), Value, dtIMP_016.CoCoCo_PagPerColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CoCoCo_PagPer(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.CoCoCo_PagPerColumn), dtIMP_016.CoCoCo_PagPerColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SocCoCoCo_PagPer As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.SocCoCoCo_PagPerColumn), dtIMP_016.SocCoCoCo_PagPerColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.SocCoCoCo_PagPerColumn), Value, dtIMP_016.SocCoCoCo_PagPerColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SocCoCoCo_PagPer(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.SocCoCoCo_PagPerColumn), dtIMP_016.SocCoCoCo_PagPerColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SocCoCoCo_Tot_1 As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.SocCoCoCo_Tot_1Column), dtIMP_016.SocCoCoCo_Tot_1Column.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.SocCoCoCo_Tot_1Column), Value, dtIMP_016.SocCoCoCo_Tot_1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SocCoCoCo_Tot_1(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.SocCoCoCo_Tot_1Column), dtIMP_016.SocCoCoCo_Tot_1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires0_CrePre As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_CrePreColumn), dtIMP_016.H_Ires0_CrePreColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires0_CrePreColumn), Value, dtIMP_016.H_Ires0_CrePreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires0_CrePre(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_CrePreColumn), dtIMP_016.H_Ires0_CrePreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires0_River As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_RiverColumn), dtIMP_016.H_Ires0_RiverColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires0_RiverColumn), Value, dtIMP_016.H_Ires0_RiverColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires0_River(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_RiverColumn), dtIMP_016.H_Ires0_RiverColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires0_EccRiv As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_EccRivColumn), dtIMP_016.H_Ires0_EccRivColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires0_EccRivColumn), Value, dtIMP_016.H_Ires0_EccRivColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires0_EccRiv(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_EccRivColumn), dtIMP_016.H_Ires0_EccRivColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires0_CreCorr As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_CreCorrColumn), dtIMP_016.H_Ires0_CreCorrColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires0_CreCorrColumn), Value, dtIMP_016.H_Ires0_CreCorrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires0_CreCorr(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_CreCorrColumn), dtIMP_016.H_Ires0_CreCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires0_EccCre As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_EccCreColumn), dtIMP_016.H_Ires0_EccCreColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires0_EccCreColumn), Value, dtIMP_016.H_Ires0_EccCreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires0_EccCre(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires0_EccCreColumn), dtIMP_016.H_Ires0_EccCreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires1_CrePre As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_CrePreColumn), dtIMP_016.H_Ires1_CrePreColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires1_CrePreColumn), Value, dtIMP_016.H_Ires1_CrePreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires1_CrePre(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_CrePreColumn), dtIMP_016.H_Ires1_CrePreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires1_River As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_RiverColumn), dtIMP_016.H_Ires1_RiverColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires1_RiverColumn), Value, dtIMP_016.H_Ires1_RiverColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires1_River(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_RiverColumn), dtIMP_016.H_Ires1_RiverColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires1_EccRiv As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_EccRivColumn), dtIMP_016.H_Ires1_EccRivColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires1_EccRivColumn), Value, dtIMP_016.H_Ires1_EccRivColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires1_EccRiv(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_EccRivColumn), dtIMP_016.H_Ires1_EccRivColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires1_CreCorr As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_CreCorrColumn), dtIMP_016.H_Ires1_CreCorrColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires1_CreCorrColumn), Value, dtIMP_016.H_Ires1_CreCorrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires1_CreCorr(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_CreCorrColumn), dtIMP_016.H_Ires1_CreCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires1_EccCre As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_EccCreColumn), dtIMP_016.H_Ires1_EccCreColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires1_EccCreColumn), Value, dtIMP_016.H_Ires1_EccCreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires1_EccCre(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires1_EccCreColumn), dtIMP_016.H_Ires1_EccCreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires2_CrePre As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_CrePreColumn), dtIMP_016.H_Ires2_CrePreColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires2_CrePreColumn), Value, dtIMP_016.H_Ires2_CrePreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires2_CrePre(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_CrePreColumn), dtIMP_016.H_Ires2_CrePreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires2_River As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_RiverColumn), dtIMP_016.H_Ires2_RiverColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires2_RiverColumn), Value, dtIMP_016.H_Ires2_RiverColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires2_River(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_RiverColumn), dtIMP_016.H_Ires2_RiverColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires2_EccRiv As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_EccRivColumn), dtIMP_016.H_Ires2_EccRivColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires2_EccRivColumn), Value, dtIMP_016.H_Ires2_EccRivColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires2_EccRiv(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_EccRivColumn), dtIMP_016.H_Ires2_EccRivColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires2_CreCorr As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_CreCorrColumn), dtIMP_016.H_Ires2_CreCorrColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires2_CreCorrColumn), Value, dtIMP_016.H_Ires2_CreCorrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires2_CreCorr(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_CreCorrColumn), dtIMP_016.H_Ires2_CreCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires2_EccCre As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_EccCreColumn), dtIMP_016.H_Ires2_EccCreColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires2_EccCreColumn), Value, dtIMP_016.H_Ires2_EccCreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires2_EccCre(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires2_EccCreColumn), dtIMP_016.H_Ires2_EccCreColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires3_Accant As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires3_AccantColumn), dtIMP_016.H_Ires3_AccantColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires3_AccantColumn), Value, dtIMP_016.H_Ires3_AccantColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires3_Accant(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires3_AccantColumn), dtIMP_016.H_Ires3_AccantColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_Ires3_CreCorr As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires3_CreCorrColumn), dtIMP_016.H_Ires3_CreCorrColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_Ires3_CreCorrColumn), Value, dtIMP_016.H_Ires3_CreCorrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property H_Ires3_CreCorr(bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_Ires3_CreCorrColumn), dtIMP_016.H_Ires3_CreCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property H_IresT_CrePre As Decimal
            Get
                Return GetFieldDec(Me(dtIMP_016.H_IresT_CrePreColumn), dtIMP_016.H_IresT_CrePreColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(dtIMP_016.H_IresT_CrePreColumn), Value, dtIMP_016.H_IresT_CrePreColumn.ColumnName)
            End Set
        End Property


    End Class

End Class
