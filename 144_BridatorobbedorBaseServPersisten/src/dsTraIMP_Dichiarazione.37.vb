Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_072Row
        Inherits DataRowBase

        ''' <summary>
        ''' This amount exists only in the flagged, read-only form. There is no setter and no
        ''' parameterless getter, so it cannot be assigned through this row, and every read must
        ''' pass the flag explicitly.
        ''' </summary>
        Public ReadOnly Property ProvNoCompDaRQ(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.ProvNoCompDaRQColumn), dtIMP_072.ProvNoCompDaRQColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The parameterless getter hard-codes False, so reading ProvNoCompUnico gives the same
        ''' result as ProvNoCompUnico(False). Every amount from here down follows the same
        ''' pairing, except EsenteImpSocC4.
        ''' </summary>
        Public Property ProvNoCompUnico() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.ProvNoCompUnicoColumn), dtIMP_072.ProvNoCompUnicoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' Each call passes a column together with that same column's name. When a
                ' block is copied to add a field, both arguments must be renamed together, or
                ' the value and the name will point at different columns. SetField(Of Long)
                ' keeps the written type equal to the Long the getters return.
                SetField(Of Long)(Me(dtIMP_072.ProvNoCompUnicoColumn), Value, dtIMP_072.ProvNoCompUnicoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic picks this overload only when an argument is supplied. A bare
        ''' ProvNoCompUnico resolves to the read/write property above. This form has no setter,
        ''' so an assignment never reaches it.
        ''' </summary>
        Public ReadOnly Property ProvNoCompUnico(ByVal bolNegative As Boolean) As Long
            Get
                ' The flag is passed through unchanged. What it does to the stored value is
                ' decided inside GetFieldlong, not here.
                Return GetFieldlong(Me(dtIMP_072.ProvNoCompUnicoColumn), dtIMP_072.ProvNoCompUnicoColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DiffCambiDim() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.DiffCambiDimColumn), dtIMP_072.DiffCambiDimColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' Writes take no flag. A value read with bolNegative set to True and then
                ' assigned back is stored as it was read, which may differ from what was
                ' stored before.
                SetField(Of Long)(Me(dtIMP_072.DiffCambiDimColumn), Value, dtIMP_072.DiffCambiDimColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The parameterless getter calls GetFieldlong itself rather than calling this
        ''' overload. If the way an amount is read changes, both getters of the pair have to be
        ''' edited.
        ''' </summary>
        Public ReadOnly Property DiffCambiDim(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.DiffCambiDimColumn), dtIMP_072.DiffCambiDimColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PlusvPartEs_DivSucc() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.PlusvPartEs_DivSuccColumn), dtIMP_072.PlusvPartEs_DivSuccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.PlusvPartEs_DivSuccColumn), Value, dtIMP_072.PlusvPartEs_DivSuccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the same pattern again. Only the first argument passed to Me(...) selects
        ''' the data. The ColumnName argument must name that same column so the two stay in
        ''' step.
        ''' </summary>
        Public ReadOnly Property PlusvPartEs_DivSucc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.PlusvPartEs_DivSuccColumn), dtIMP_072.PlusvPartEs_DivSuccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PlusvPartEs_BlackLis() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.PlusvPartEs_BlackLisColumn), dtIMP_072.PlusvPartEs_BlackLisColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.PlusvPartEs_BlackLisColumn), Value, dtIMP_072.PlusvPartEs_BlackLisColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PlusvPartEs_BlackLis(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.PlusvPartEs_BlackLisColumn), dtIMP_072.PlusvPartEs_BlackLisColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PlusvPartEs_Unico() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.PlusvPartEs_UnicoColumn), dtIMP_072.PlusvPartEs_UnicoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.PlusvPartEs_UnicoColumn), Value, dtIMP_072.PlusvPartEs_UnicoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PlusvPartEs_Unico(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.PlusvPartEs_UnicoColumn), dtIMP_072.PlusvPartEs_UnicoColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The DivIncassati pair is independent of the PlusvPartEs_ pairs above. No property
        ''' here reads or writes another column, so changing one amount never changes another.
        ''' </summary>
        Public Property DivIncassati() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.DivIncassatiColumn), dtIMP_072.DivIncassatiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.DivIncassatiColumn), Value, dtIMP_072.DivIncassatiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DivIncassati(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.DivIncassatiColumn), dtIMP_072.DivIncassatiColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DivEsclusi_DivSucc() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.DivEsclusi_DivSuccColumn), dtIMP_072.DivEsclusi_DivSuccColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.DivEsclusi_DivSuccColumn), Value, dtIMP_072.DivEsclusi_DivSuccColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DivEsclusi_DivSucc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.DivEsclusi_DivSuccColumn), dtIMP_072.DivEsclusi_DivSuccColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DivInc_BlackList() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.DivInc_BlackListColumn), dtIMP_072.DivInc_BlackListColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.DivInc_BlackListColumn), Value, dtIMP_072.DivInc_BlackListColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DivInc_BlackList(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.DivInc_BlackListColumn), dtIMP_072.DivInc_BlackListColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DivEscl_BlackList() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.DivEscl_BlackListColumn), dtIMP_072.DivEscl_BlackListColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.DivEscl_BlackListColumn), Value, dtIMP_072.DivEscl_BlackListColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DivEscl_BlackList(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.DivEscl_BlackListColumn), dtIMP_072.DivEscl_BlackListColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property UtiliInt_BlackList() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.UtiliInt_BlackListColumn), dtIMP_072.UtiliInt_BlackListColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.UtiliInt_BlackListColumn), Value, dtIMP_072.UtiliInt_BlackListColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property UtiliInt_BlackList(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.UtiliInt_BlackListColumn), dtIMP_072.UtiliInt_BlackListColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property EsclInt_BlackList() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.EsclInt_BlackListColumn), dtIMP_072.EsclInt_BlackListColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.EsclInt_BlackListColumn), Value, dtIMP_072.EsclInt_BlackListColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EsclInt_BlackList(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.EsclInt_BlackListColumn), dtIMP_072.EsclInt_BlackListColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DivEsclusi_BlackList() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.DivEsclusi_BlackListColumn), dtIMP_072.DivEsclusi_BlackListColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.DivEsclusi_BlackListColumn), Value, dtIMP_072.DivEsclusi_BlackListColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DivEsclusi_BlackList(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.DivEsclusi_BlackListColumn), dtIMP_072.DivEsclusi_BlackListColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property IntEsclusi_BlackList() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.IntEsclusi_BlackListColumn), dtIMP_072.IntEsclusi_BlackListColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.IntEsclusi_BlackListColumn), Value, dtIMP_072.IntEsclusi_BlackListColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property IntEsclusi_BlackList(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.IntEsclusi_BlackListColumn), dtIMP_072.IntEsclusi_BlackListColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property DivEsclusi_Unico() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.DivEsclusi_UnicoColumn), dtIMP_072.DivEsclusi_UnicoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.DivEsclusi_UnicoColumn), Value, dtIMP_072.DivEsclusi_UnicoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DivEsclusi_Unico(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.DivEsclusi_UnicoColumn), dtIMP_072.DivEsclusi_UnicoColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property UtiPrivUnico() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.UtiPrivUnicoColumn), dtIMP_072.UtiPrivUnicoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.UtiPrivUnicoColumn), Value, dtIMP_072.UtiPrivUnicoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property UtiPrivUnico(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.UtiPrivUnicoColumn), dtIMP_072.UtiPrivUnicoColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddAgevDaCTRLT() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.ReddAgevDaCTRLTColumn), dtIMP_072.ReddAgevDaCTRLTColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.ReddAgevDaCTRLTColumn), Value, dtIMP_072.ReddAgevDaCTRLTColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddAgevDaCTRLT(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.ReddAgevDaCTRLTColumn), dtIMP_072.ReddAgevDaCTRLTColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ReddEsenteAltro() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.ReddEsenteAltroColumn), dtIMP_072.ReddEsenteAltroColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.ReddEsenteAltroColumn), Value, dtIMP_072.ReddEsenteAltroColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ReddEsenteAltro(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.ReddEsenteAltroColumn), dtIMP_072.ReddEsenteAltroColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BonusCapEsente() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.BonusCapEsenteColumn), dtIMP_072.BonusCapEsenteColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.BonusCapEsenteColumn), Value, dtIMP_072.BonusCapEsenteColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' As with the other flagged forms, this one is read-only. Passing True changes only
        ''' how the value is returned and never modifies the row.
        ''' </summary>
        Public ReadOnly Property BonusCapEsente(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.BonusCapEsenteColumn), dtIMP_072.BonusCapEsenteColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PatentBox_c2() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.PatentBox_c2Column), dtIMP_072.PatentBox_c2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.PatentBox_c2Column), Value, dtIMP_072.PatentBox_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PatentBox_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.PatentBox_c2Column), dtIMP_072.PatentBox_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property EsenteImpSocC3() As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.EsenteImpSocC3Column), dtIMP_072.EsenteImpSocC3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.EsenteImpSocC3Column), Value, dtIMP_072.EsenteImpSocC3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EsenteImpSocC3(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_072.EsenteImpSocC3Column), dtIMP_072.EsenteImpSocC3Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This is the only amount with no overload taking bolNegative. Every read through this
        ''' row therefore takes the False path shown here.
        ''' </summary>
        Public Property EsenteImpSocC4() As Long
            Get
                ' As with every getter without a flag argument, this passes False.
                Return GetFieldlong(Me(dtIMP_072.EsenteImpSocC4Column), dtIMP_072.EsenteImpSocC4Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Of Long)(Me(dtIMP_072.EsenteImpSocC4Column), Value, dtIMP_072.EsenteImpSocC4Column.ColumnName)
            End Set
        End Property
    End Class

End Class
