Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _IMP_072Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' EsenteImpSocC4 is declared here only in bridator sign-aware, read-only form, so it cannot be
        ''' assigned through this member. Every other Long box below also has a read/write form.
        ''' </summary>
        Public ReadOnly Property EsenteImpSocC4(ByVal bolNegative As Boolean) As Long
            Get
                ' GetFieldlong handles the sign entirely; this row adds no rounding or range check
                ' of bridator own.
                Return GetFieldlong(Me(dtIMP_072.EsenteImpSocC4Column), dtIMP_072.EsenteImpSocC4Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Assign through the parameterless form. Bridator getter passes False as the sign flag, so
        ''' reading EsNaviPescaC5 gives the same value as reading EsNaviPescaC5(False).
        ''' </summary>
        Public Property EsNaviPescaC5() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.EsNaviPescaC5Column), dtIMP_072.EsNaviPescaC5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Each call passes the same column twice, once for the value slot and once for bridator
                ' name. When copying an accessor, change both together, or the helper will work on
                ' one field while being given the name of another.
                SetField(Me(dtIMP_072.EsNaviPescaC5Column), value, dtIMP_072.EsNaviPescaC5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload reads the same column as the property above and lets the caller choose the
        ''' sign adjustment. It is read-only, so writes still go through the parameterless property.
        ''' </summary>
        Public ReadOnly Property EsNaviPescaC5(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.EsNaviPescaC5Column), dtIMP_072.EsNaviPescaC5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FinEticaDet() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.FinEticaDetColumn), dtIMP_072.FinEticaDetColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.FinEticaDetColumn), value, dtIMP_072.FinEticaDetColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property FinEticaDet(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.FinEticaDetColumn), dtIMP_072.FinEticaDetColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The total is stored exactly as given. Nothing here recomputes it from the other boxes,
        ''' so code that changes those boxes must also set the total.
        ''' </summary>
        Public Property ReddEsenteTOT() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.ReddEsenteTOTColumn), dtIMP_072.ReddEsenteTOTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.ReddEsenteTOTColumn), value, dtIMP_072.ReddEsenteTOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddEsenteTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.ReddEsenteTOTColumn), dtIMP_072.ReddEsenteTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CompNegSC_SP() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.CompNegSC_SPColumn), dtIMP_072.CompNegSC_SPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.CompNegSC_SPColumn), value, dtIMP_072.CompNegSC_SPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CompNegSC_SP(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.CompNegSC_SPColumn), dtIMP_072.CompNegSC_SPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RimanenzaSC_SP() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.RimanenzaSC_SPColumn), dtIMP_072.RimanenzaSC_SPColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.RimanenzaSC_SPColumn), value, dtIMP_072.RimanenzaSC_SPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RimanenzaSC_SP(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.RimanenzaSC_SPColumn), dtIMP_072.RimanenzaSC_SPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IFRS9() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.IFRS9Column), dtIMP_072.IFRS9Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.IFRS9Column), value, dtIMP_072.IFRS9Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IFRS9(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.IFRS9Column), dtIMP_072.IFRS9Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' As with ReddEsenteTOT, this total is stored as given and is not derived from the other
        ''' boxes in this row.
        ''' </summary>
        Public Property CompNegTOT() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.CompNegTOTColumn), dtIMP_072.CompNegTOTColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.CompNegTOTColumn), value, dtIMP_072.CompNegTOTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CompNegTOT(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.CompNegTOTColumn), dtIMP_072.CompNegTOTColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RimanOp_SP_ENC() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.RimanOp_SP_ENCColumn), dtIMP_072.RimanOp_SP_ENCColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.RimanOp_SP_ENCColumn), value, dtIMP_072.RimanOp_SP_ENCColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RimanOp_SP_ENC(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.RimanOp_SP_ENCColumn), dtIMP_072.RimanOp_SP_ENCColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Day counts are Short, are read through GetFieldShort, which takes no sign flag, and have
        ''' no sign-adjusted overload. Values outside -32768 to 32767 cannot reach this setter.
        ''' </summary>
        Public Property NumGGIta() As Short
            Get
                Return GetFieldShort(Me(dtIMP_072.NumGGItaColumn), dtIMP_072.NumGGItaColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtIMP_072.NumGGItaColumn), value, dtIMP_072.NumGGItaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This count is stored separately from NumGGIta, and nothing here checks the two counts
        ''' against each other.
        ''' </summary>
        Public Property NumGGEst() As Short
            Get
                Return GetFieldShort(Me(dtIMP_072.NumGGEstColumn), dtIMP_072.NumGGEstColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtIMP_072.NumGGEstColumn), value, dtIMP_072.NumGGEstColumn.ColumnName)
            End Set
        End Property

        Public Property C06SpeseMan() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.C06SpeseManColumn), dtIMP_072.C06SpeseManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.C06SpeseManColumn), value, dtIMP_072.C06SpeseManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property C06SpeseMan(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.C06SpeseManColumn), dtIMP_072.C06SpeseManColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property C07AbPrinc() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.C07AbPrincColumn), dtIMP_072.C07AbPrincColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.C07AbPrincColumn), value, dtIMP_072.C07AbPrincColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property C07AbPrinc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.C07AbPrincColumn), dtIMP_072.C07AbPrincColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property C08C1093() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.C08C1093Column), dtIMP_072.C08C1093Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.C08C1093Column), value, dtIMP_072.C08C1093Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property C08C1093(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.C08C1093Column), dtIMP_072.C08C1093Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property C08C1094() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.C08C1094Column), dtIMP_072.C08C1094Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.C08C1094Column), value, dtIMP_072.C08C1094Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property C08C1094(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.C08C1094Column), dtIMP_072.C08C1094Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property BILANCI_Ric85() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.BILANCI_Ric85Column), dtIMP_072.BILANCI_Ric85Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.BILANCI_Ric85Column), value, dtIMP_072.BILANCI_Ric85Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property BILANCI_Ric85(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.BILANCI_Ric85Column), dtIMP_072.BILANCI_Ric85Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedCarb() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.DedCarbColumn), dtIMP_072.DedCarbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.DedCarbColumn), value, dtIMP_072.DedCarbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedCarb(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.DedCarbColumn), dtIMP_072.DedCarbColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property VarDivSucc99() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.VarDivSucc99Column), dtIMP_072.VarDivSucc99Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.VarDivSucc99Column), value, dtIMP_072.VarDivSucc99Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarDivSucc99(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.VarDivSucc99Column), dtIMP_072.VarDivSucc99Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NoROLFiscDim() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.NoROLFiscDimColumn), dtIMP_072.NoROLFiscDimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.NoROLFiscDimColumn), value, dtIMP_072.NoROLFiscDimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NoROLFiscDim(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.NoROLFiscDimColumn), dtIMP_072.NoROLFiscDimColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpIndirEsPrec() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.ImpIndirEsPrecColumn), dtIMP_072.ImpIndirEsPrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.ImpIndirEsPrecColumn), value, dtIMP_072.ImpIndirEsPrecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpIndirEsPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.ImpIndirEsPrecColumn), dtIMP_072.ImpIndirEsPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CostiEsPrec() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.CostiEsPrecColumn), dtIMP_072.CostiEsPrecColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.CostiEsPrecColumn), value, dtIMP_072.CostiEsPrecColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property CostiEsPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.CostiEsPrecColumn), dtIMP_072.CostiEsPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuoLeaseBk_04() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.QuoLeaseBk_04Column), dtIMP_072.QuoLeaseBk_04Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.QuoLeaseBk_04Column), value, dtIMP_072.QuoLeaseBk_04Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property QuoLeaseBk_04(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.QuoLeaseBk_04Column), dtIMP_072.QuoLeaseBk_04Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EntiFin99() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.EntiFin99Column), dtIMP_072.EntiFin99Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtIMP_072.EntiFin99Column), value, dtIMP_072.EntiFin99Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EntiFin99(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.EntiFin99Column), dtIMP_072.EntiFin99Column.ColumnName, bolNegative)
            End Get
        End Property


    End Class 'IMP_072Row

End Class
