Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_088Row
        Inherits DataRowBase



        ''' <summary>
        ''' Properties with the R_ prefix run from here to R_AltroRS, and those with the C_ prefix
        ''' run from C_PlusPatr to C_SocNoOp. That makes 17 R_ and 19 C_ fields, all exposed and
        ''' accepted as String. Twelve suffixes appear under both prefixes, CompAmm through SocNoOp,
        ''' in the same order. A column added or renamed under one prefix may therefore have a twin
        ''' under the other.
        ''' </summary>
        Public Property R_CompAmm() As String
            Get
                With Me
                    ' The same column object is used twice: once to read the cell through the row
                    ' indexer and once for the name the base helper records. When adding or
                    ' copying a property, both references must name the same column, or one
                    ' field's value is recorded under another field's name. Reading through the
                    ' indexer throws on a row that has been deleted, so no getter here can be used
                    ' after Delete.
                    Return .GetFieldString(.Item(.dtIMP_088.R_CompAmmColumn), .dtIMP_088.R_CompAmmColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    ' The current cell content is read through the indexer and passed to SetField
                    ' together with the new text, so the helper gets the old value, the new value
                    ' and the column name in one call. Because of that read, the setters also
                    ' throw on a deleted row. Both column references must name the same column
                    ' here as well.
                    .SetField(.Item(.dtIMP_088.R_CompAmmColumn), Value, .dtIMP_088.R_CompAmmColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property R_CompAmmCorr() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.R_CompAmmCorrColumn), .dtIMP_088.R_CompAmmCorrColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.R_CompAmmCorrColumn), Value, .dtIMP_088.R_CompAmmCorrColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property R_ImpNoPag() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.R_ImpNoPagColumn), .dtIMP_088.R_ImpNoPagColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.R_ImpNoPagColumn), Value, .dtIMP_088.R_ImpNoPagColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property R_ImpCompFut() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.R_ImpCompFutColumn), .dtIMP_088.R_ImpCompFutColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.R_ImpCompFutColumn), Value, .dtIMP_088.R_ImpCompFutColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property R_Quiescenza() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.R_QuiescenzaColumn), .dtIMP_088.R_QuiescenzaColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.R_QuiescenzaColumn), Value, .dtIMP_088.R_QuiescenzaColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property R_CompNeg() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.R_CompNegColumn), .dtIMP_088.R_CompNegColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.R_CompNegColumn), Value, .dtIMP_088.R_CompNegColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property R_RicGen() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.R_RicGenColumn), .dtIMP_088.R_RicGenColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.R_RicGenColumn), Value, .dtIMP_088.R_RicGenColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property R_AmmAnt() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.R_AmmAntColumn), .dtIMP_088.R_AmmAntColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.R_AmmAntColumn), Value, .dtIMP_088.R_AmmAntColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property R_UtPer() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.R_UtPerColumn), .dtIMP_088.R_UtPerColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.R_UtPerColumn), Value, .dtIMP_088.R_UtPerColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property R_PerdFis() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.R_PerdFisColumn), .dtIMP_088.R_PerdFisColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.R_PerdFisColumn), Value, .dtIMP_088.R_PerdFisColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property R_RiepFin() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.R_RiepFinColumn), .dtIMP_088.R_RiepFinColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.R_RiepFinColumn), Value, .dtIMP_088.R_RiepFinColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property R_SocNoOp() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.R_SocNoOpColumn), .dtIMP_088.R_SocNoOpColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.R_SocNoOpColumn), Value, .dtIMP_088.R_SocNoOpColumn.ColumnName)
                End With
            End Set
        End Property


        ''' <summary>
        ''' R_RivCiv, R_FG, R_IrapUni, R_ACE and R_AltroRS have no C_ counterpart; the shared R_
        ''' suffixes end with R_SocNoOp above.
        ''' </summary>
        Public Property R_RivCiv() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.R_RivCivColumn), .dtIMP_088.R_RivCivColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.R_RivCivColumn), Value, .dtIMP_088.R_RivCivColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property R_FG() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.R_FGColumn), .dtIMP_088.R_FGColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.R_FGColumn), Value, .dtIMP_088.R_FGColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property R_IrapUni() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.R_IrapUniColumn), .dtIMP_088.R_IrapUniColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.R_IrapUniColumn), Value, .dtIMP_088.R_IrapUniColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property R_ACE() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.R_ACEColumn), .dtIMP_088.R_ACEColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.R_ACEColumn), Value, .dtIMP_088.R_ACEColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property R_AltroRS() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.R_AltroRSColumn), .dtIMP_088.R_AltroRSColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.R_AltroRSColumn), Value, .dtIMP_088.R_AltroRSColumn.ColumnName)
                End With
            End Set
        End Property


        ''' <summary>
        ''' C_PlusPatr, C_LeaseBack, C_SoprAtt, C_SpeEs, C_SpeStu, C_Manut and C_ContrLib have no R_
        ''' counterpart; the shared suffixes start at C_CompAmm.
        ''' </summary>
        Public Property C_PlusPatr() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_PlusPatrColumn), .dtIMP_088.C_PlusPatrColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_PlusPatrColumn), Value, .dtIMP_088.C_PlusPatrColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property C_LeaseBack() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_LeaseBackColumn), .dtIMP_088.C_LeaseBackColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_LeaseBackColumn), Value, .dtIMP_088.C_LeaseBackColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property C_SoprAtt() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_SoprAttColumn), .dtIMP_088.C_SoprAttColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_SoprAttColumn), Value, .dtIMP_088.C_SoprAttColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property C_SpeEs() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_SpeEsColumn), .dtIMP_088.C_SpeEsColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_SpeEsColumn), Value, .dtIMP_088.C_SpeEsColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property C_SpeStu() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_SpeStuColumn), .dtIMP_088.C_SpeStuColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_SpeStuColumn), Value, .dtIMP_088.C_SpeStuColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property C_Manut() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_ManutColumn), .dtIMP_088.C_ManutColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_ManutColumn), Value, .dtIMP_088.C_ManutColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property C_ContrLib() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_ContrLibColumn), .dtIMP_088.C_ContrLibColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_ContrLibColumn), Value, .dtIMP_088.C_ContrLibColumn.ColumnName)
                End With
            End Set
        End Property


        ''' <summary>
        ''' From here to C_SocNoOp the suffixes repeat the R_ list from R_CompAmm to R_SocNoOp in
        ''' the same order, each bound to bridator own C_ column.
        ''' </summary>
        Public Property C_CompAmm() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_CompAmmColumn), .dtIMP_088.C_CompAmmColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_CompAmmColumn), Value, .dtIMP_088.C_CompAmmColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property C_CompAmmCorr() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_CompAmmCorrColumn), .dtIMP_088.C_CompAmmCorrColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_CompAmmCorrColumn), Value, .dtIMP_088.C_CompAmmCorrColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property C_ImpNoPag() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_ImpNoPagColumn), .dtIMP_088.C_ImpNoPagColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_ImpNoPagColumn), Value, .dtIMP_088.C_ImpNoPagColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property C_ImpCompFut() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_ImpCompFutColumn), .dtIMP_088.C_ImpCompFutColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_ImpCompFutColumn), Value, .dtIMP_088.C_ImpCompFutColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property C_Quiescenza() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_QuiescenzaColumn), .dtIMP_088.C_QuiescenzaColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_QuiescenzaColumn), Value, .dtIMP_088.C_QuiescenzaColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property C_CompNeg() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_CompNegColumn), .dtIMP_088.C_CompNegColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_CompNegColumn), Value, .dtIMP_088.C_CompNegColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property C_RicGen() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_RicGenColumn), .dtIMP_088.C_RicGenColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_RicGenColumn), Value, .dtIMP_088.C_RicGenColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property C_AmmAnt() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_AmmAntColumn), .dtIMP_088.C_AmmAntColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_AmmAntColumn), Value, .dtIMP_088.C_AmmAntColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property C_UtPer() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_UtPerColumn), .dtIMP_088.C_UtPerColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_UtPerColumn), Value, .dtIMP_088.C_UtPerColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property C_PerdFis() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_PerdFisColumn), .dtIMP_088.C_PerdFisColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_PerdFisColumn), Value, .dtIMP_088.C_PerdFisColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property C_RiepFin() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_RiepFinColumn), .dtIMP_088.C_RiepFinColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_RiepFinColumn), Value, .dtIMP_088.C_RiepFinColumn.ColumnName)
                End With
            End Set
        End Property


        Public Property C_SocNoOp() As String
            Get
                With Me
                    Return .GetFieldString(.Item(.dtIMP_088.C_SocNoOpColumn), .dtIMP_088.C_SocNoOpColumn.ColumnName)
                End With
            End Get
            Set(ByVal Value As String)
                With Me
                    .SetField(.Item(.dtIMP_088.C_SocNoOpColumn), Value, .dtIMP_088.C_SocNoOpColumn.ColumnName)
                End With
            End Set
        End Property


    End Class

End Class
