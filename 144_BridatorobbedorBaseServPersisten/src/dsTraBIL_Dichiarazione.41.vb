Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_005Row
        Inherits DataRowBase

        ''' <summary>
        ''' Introductory text for the prior-period receivables block. The value is read through
        ''' GetFieldString rather than cast from the row directly, so that helper decides what a
        ''' missing value turns into.
        ''' </summary>
        Public Property IntroCreRetro() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_005.IntroCreRetroColumn), Me.dtBIL_005.IntroCreRetroColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_005.IntroCreRetroColumn), value, Me.dtBIL_005.IntroCreRetroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each amount is exposed twice under one name: this read-write property and a read-only
        ''' overload that takes bolNegative. Overloads allows this because the two differ only in
        ''' their parameter list. The column name is passed with the value so the helper can refer
        ''' to the field by name.
        ''' </summary>
        Public Overloads Property CreRetroContr() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreRetroContrColumn), Me.dtBIL_005.CreRetroContrColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.CreRetroContrColumn), value, Me.dtBIL_005.CreRetroContrColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' There is no setter for this form. A value read with bolNegative set and then assigned
        ''' through the parameterless property is stored exactly as passed, so the sign stored in
        ''' the row changes.
        ''' </summary>
        Public Overloads ReadOnly Property CreRetroContr(ByVal bolNegative As Boolean) As Long
            Get
                ' The flag goes straight to GetFieldlong. This row does not alter the value
                ' itself.
                Return GetFieldlong(Me(Me.dtBIL_005.CreRetroContrColumn), Me.dtBIL_005.CreRetroContrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property CreRetroColl() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreRetroCollColumn), Me.dtBIL_005.CreRetroCollColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.CreRetroCollColumn), value, Me.dtBIL_005.CreRetroCollColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property CreRetroColl(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreRetroCollColumn), Me.dtBIL_005.CreRetroCollColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property CreRetroCranti() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreRetroCrantiColumn), Me.dtBIL_005.CreRetroCrantiColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.CreRetroCrantiColumn), value, Me.dtBIL_005.CreRetroCrantiColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property CreRetroCranti(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreRetroCrantiColumn), Me.dtBIL_005.CreRetroCrantiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property CreRetroControllo() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreRetroControlloColumn), Me.dtBIL_005.CreRetroControlloColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.CreRetroControlloColumn), value, Me.dtBIL_005.CreRetroControlloColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property CreRetroControllo(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreRetroControlloColumn), Me.dtBIL_005.CreRetroControlloColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property CreRetroAltri() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreRetroAltriColumn), Me.dtBIL_005.CreRetroAltriColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.CreRetroAltriColumn), value, Me.dtBIL_005.CreRetroAltriColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property CreRetroAltri(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreRetroAltriColumn), Me.dtBIL_005.CreRetroAltriColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The total of the prior-period receivables is kept in bridator own column. No accessor in this
        ''' class recomputes it or checks it against CreRetroContr, CreRetroColl, CreRetroCranti,
        ''' CreRetroControllo or CreRetroAltri. A caller that changes one of those amounts has to
        ''' set this column as well.
        ''' </summary>
        Public Overloads Property CreRetroTot() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreRetroTotColumn), Me.dtBIL_005.CreRetroTotColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.CreRetroTotColumn), value, Me.dtBIL_005.CreRetroTotColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Read this with the same bolNegative value used for the individual amounts, so the total
        ''' and bridator parts come out with matching signs.
        ''' </summary>
        Public Overloads ReadOnly Property CreRetroTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreRetroTotColumn), Me.dtBIL_005.CreRetroTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Free-text comment for the prior-period receivables block. It is stored in bridator own
        ''' column, separate from the amounts.
        ''' </summary>
        Public Property CommentoCreRetro() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_005.CommentoCreRetroColumn), Me.dtBIL_005.CommentoCreRetroColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_005.CommentoCreRetroColumn), value, Me.dtBIL_005.CommentoCreRetroColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Introductory text for the block of carrying and fair values that follows.
        ''' </summary>
        Public Property IntroValImmoFin() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_005.IntroValImmoFinColumn), Me.dtBIL_005.IntroValImmoFinColumn.ColumnName)
            End Get
            Set(value As String)
                Me.SetField(Me(Me.dtBIL_005.IntroValImmoFinColumn), value, Me.dtBIL_005.IntroValImmoFinColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' From here on the amounts come in pairs, one pair per group: a ValCont column and a Fair
        ''' column. Each is a separate column, and nothing in this class compares them or derives
        ''' one from the other.
        ''' </summary>
        Public Overloads Property PartContrValCont() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.PartContrValContColumn), Me.dtBIL_005.PartContrValContColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.PartContrValContColumn), value, Me.dtBIL_005.PartContrValContColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property PartContrValCont(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.PartContrValContColumn), Me.dtBIL_005.PartContrValContColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Fair value paired with PartContrValCont. It has bridator own column and bridator own read-only
        ''' signed form, like every other amount.
        ''' </summary>
        Public Overloads Property PartContrFair() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.PartContrFairColumn), Me.dtBIL_005.PartContrFairColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.PartContrFairColumn), value, Me.dtBIL_005.PartContrFairColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property PartContrFair(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.PartContrFairColumn), Me.dtBIL_005.PartContrFairColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property PartSottoValCont() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.PartSottoValContColumn), Me.dtBIL_005.PartSottoValContColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.PartSottoValContColumn), value, Me.dtBIL_005.PartSottoValContColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property PartSottoValCont(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.PartSottoValContColumn), Me.dtBIL_005.PartSottoValContColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property PartSottoFair() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.PartSottoFairColumn), Me.dtBIL_005.PartSottoFairColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.PartSottoFairColumn), value, Me.dtBIL_005.PartSottoFairColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property PartSottoFair(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.PartSottoFairColumn), Me.dtBIL_005.PartSottoFairColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property PartAltreValCont() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.PartAltreValContColumn), Me.dtBIL_005.PartAltreValContColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.PartAltreValContColumn), value, Me.dtBIL_005.PartAltreValContColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property PartAltreValCont(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.PartAltreValContColumn), Me.dtBIL_005.PartAltreValContColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property PartAltreFair() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.PartAltreFairColumn), Me.dtBIL_005.PartAltreFairColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.PartAltreFairColumn), value, Me.dtBIL_005.PartAltreFairColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property PartAltreFair(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.PartAltreFairColumn), Me.dtBIL_005.PartAltreFairColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The receivable pairs follow the same pattern as the holding pairs above: one ValCont and
        ''' one Fair column per group, each with a read-write and a read-only signed form.
        ''' </summary>
        Public Overloads Property CreContrValCont() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreContrValContColumn), Me.dtBIL_005.CreContrValContColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.CreContrValContColumn), value, Me.dtBIL_005.CreContrValContColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property CreContrValCont(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreContrValContColumn), Me.dtBIL_005.CreContrValContColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property CreContrFair() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreContrFairColumn), Me.dtBIL_005.CreContrFairColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.CreContrFairColumn), value, Me.dtBIL_005.CreContrFairColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property CreContrFair(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreContrFairColumn), Me.dtBIL_005.CreContrFairColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property CreCollValCont() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreCollValContColumn), Me.dtBIL_005.CreCollValContColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.CreCollValContColumn), value, Me.dtBIL_005.CreCollValContColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property CreCollValCont(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreCollValContColumn), Me.dtBIL_005.CreCollValContColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property CreCollFair() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreCollFairColumn), Me.dtBIL_005.CreCollFairColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.CreCollFairColumn), value, Me.dtBIL_005.CreCollFairColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property CreCollFair(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreCollFairColumn), Me.dtBIL_005.CreCollFairColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' CreCantiValCont and CreCantiFair are separate members from CreRetroCranti above. Each
        ''' reads and writes only bridator own column.
        ''' </summary>
        Public Overloads Property CreCantiValCont() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreCantiValContColumn), Me.dtBIL_005.CreCantiValContColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.CreCantiValContColumn), value, Me.dtBIL_005.CreCantiValContColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property CreCantiValCont(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreCantiValContColumn), Me.dtBIL_005.CreCantiValContColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property CreCantiFair() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreCantiFairColumn), Me.dtBIL_005.CreCantiFairColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.CreCantiFairColumn), value, Me.dtBIL_005.CreCantiFairColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property CreCantiFair(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreCantiFairColumn), Me.dtBIL_005.CreCantiFairColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property CreAltriValCont() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreAltriValContColumn), Me.dtBIL_005.CreAltriValContColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.CreAltriValContColumn), value, Me.dtBIL_005.CreAltriValContColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property CreAltriValCont(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreAltriValContColumn), Me.dtBIL_005.CreAltriValContColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Overloads Property CreAltriFair() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreAltriFairColumn), Me.dtBIL_005.CreAltriFairColumn.ColumnName)
            End Get
            Set(value As Long)
                Me.SetField(Me(Me.dtBIL_005.CreAltriFairColumn), value, Me.dtBIL_005.CreAltriFairColumn.ColumnName)
            End Set
        End Property

        Public Overloads ReadOnly Property CreAltriFair(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_005.CreAltriFairColumn), Me.dtBIL_005.CreAltriFairColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
