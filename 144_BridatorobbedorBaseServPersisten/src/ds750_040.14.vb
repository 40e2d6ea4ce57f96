Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_040
    Inherits DataSetBase

    Partial Public Class _750_040Row
        Inherits DataRowBase

        ''' <summary>
        ''' CreAceI is read-only and exists only in the flagged form. It has no setter and no
        ''' parameterless getter, so this class can neither write the column nor read it without
        ''' choosing the flag.
        ''' </summary>
        Public ReadOnly Property CreAceI(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreAceIColumn), dt750_040.CreAceIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each Long field below follows the same pattern. The parameterless property reads with
        ''' the flag fixed to False and writes through SetField(Of Long), and a read-only overload
        ''' passes the caller's flag through unchanged. Keep the pair in step when a column is
        ''' renamed or retyped.
        ''' </summary>
        Public Property CreAceCorr() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreAceCorrColumn), dt750_040.CreAceCorrColumn.ColumnName, False)
            End Get
            Set
                ' The setter passes the column name along with the column, so the name given here
                ' must stay the one held by the table's column object.
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreAceCorrColumn), value, dt750_040.CreAceCorrColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload reads the same column as the property above. The only difference is that
        ''' the flag comes from the caller instead of being False, so with False both give the same
        ''' result.
        ''' </summary>
        Public ReadOnly Property CreAceCorr(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreAceCorrColumn), dt750_040.CreAceCorrColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The Periodo fields and the plain CreRes fields further down share their numeral
        ''' suffixes, but each is bound to bridator own column. A value written to one does not show up
        ''' in the other.
        ''' </summary>
        Public Property CreResIVPeriodo() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIVPeriodoColumn), dt750_040.CreResIVPeriodoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResIVPeriodoColumn), value, dt750_040.CreResIVPeriodoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResIVPeriodo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIVPeriodoColumn), dt750_040.CreResIVPeriodoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreResIIIPeriodo() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIIIPeriodoColumn), dt750_040.CreResIIIPeriodoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResIIIPeriodoColumn), value, dt750_040.CreResIIIPeriodoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResIIIPeriodo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIIIPeriodoColumn), dt750_040.CreResIIIPeriodoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreResIIPeriodo() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIIPeriodoColumn), dt750_040.CreResIIPeriodoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResIIPeriodoColumn), value, dt750_040.CreResIIPeriodoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResIIPeriodo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIIPeriodoColumn), dt750_040.CreResIIPeriodoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreResIPeriodo() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIPeriodoColumn), dt750_040.CreResIPeriodoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResIPeriodoColumn), value, dt750_040.CreResIPeriodoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResIPeriodo(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIPeriodoColumn), dt750_040.CreResIPeriodoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreResIV() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIVColumn), dt750_040.CreResIVColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResIVColumn), value, dt750_040.CreResIVColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResIV(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIVColumn), dt750_040.CreResIVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreResIII() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIIIColumn), dt750_040.CreResIIIColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResIIIColumn), value, dt750_040.CreResIIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResIII(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIIIColumn), dt750_040.CreResIIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreResII() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIIColumn), dt750_040.CreResIIColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResIIColumn), value, dt750_040.CreResIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResII(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResIIColumn), dt750_040.CreResIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ResPrecDichIS and the next field, ResPresDichIS, differ by a single letter but are
        ''' separate columns. Check which one is meant before editing either of them.
        ''' </summary>
        Public Property ResPrecDichIS() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.ResPrecDichISColumn), dt750_040.ResPrecDichISColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.ResPrecDichISColumn), value, dt750_040.ResPrecDichISColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ResPrecDichIS(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.ResPrecDichISColumn), dt750_040.ResPrecDichISColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ResPresDichIS() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.ResPresDichISColumn), dt750_040.ResPresDichISColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.ResPresDichISColumn), value, dt750_040.ResPresDichISColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ResPresDichIS(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.ResPresDichISColumn), dt750_040.ResPresDichISColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreResUti() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResUtiColumn), dt750_040.CreResUtiColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResUtiColumn), value, dt750_040.CreResUtiColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResUti(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResUtiColumn), dt750_040.CreResUtiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreResDaRip() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResDaRipColumn), dt750_040.CreResDaRipColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CreResDaRipColumn), value, dt750_040.CreResDaRipColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CreResDaRip(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CreResDaRipColumn), dt750_040.CreResDaRipColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the only field on the row that is typed Short and validated against a fixed set
        ''' of values. It also has no overload taking a flag, so both reads and writes go through
        ''' this single property.
        ''' </summary>
        Public Property SezPerDeduz() As Short
            Get
                ' The read goes through GetFieldShort and passes no flag, unlike the Long fields
                ' in this class.
                Return MyBase.GetFieldShort(MyBase.Item(dt750_040.SezPerDeduzColumn), dt750_040.SezPerDeduzColumn.ColumnName)
            End Get
            Set
                ' Short.ToString only produces digits and an optional minus sign, never a pipe, so
                ' this substring test matches exactly the single digits 0 to 6. For example, 10
                ' gives "10", which appears nowhere in the list, and -1 gives "-1", which is also
                ' absent, so both are rejected. If a multi-digit value is ever added to the list,
                ' every digit run inside it will also pass. Adding "12", for instance, would let 1
                ' and 2 through even if they were removed elsewhere.
                If "0|1|2|3|4|5|6".Contains(value.ToString) = False Then
                    ' A rejected value is only reported in a modal dialog and nothing is stored,
                    ' so the column keeps bridator previous value. No exception is raised, so a caller
                    ' cannot tell from the assignment alone that it was refused. Code running
                    ' without a user interface will stop at this dialog.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna SezPerDeduz della tabella 750_040", value.ToString))
                Else
                    ' This write happens only after the range check passes, so any value that
                    ' reaches the column through this property is between 0 and 6.
                    MyBase.SetField(Of Short)(MyBase.Item(dt750_040.SezPerDeduzColumn), value, dt750_040.SezPerDeduzColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property RecDedExtNeg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.RecDedExtNegColumn), dt750_040.RecDedExtNegColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.RecDedExtNegColumn), value, dt750_040.RecDedExtNegColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RecDedExtNeg(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.RecDedExtNegColumn), dt750_040.RecDedExtNegColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValProdEsclPat() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.ValProdEsclPatColumn), dt750_040.ValProdEsclPatColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.ValProdEsclPatColumn), value, dt750_040.ValProdEsclPatColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ValProdEsclPat(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.ValProdEsclPatColumn), dt750_040.ValProdEsclPatColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ValProdEsclDoc() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.ValProdEsclDocColumn), dt750_040.ValProdEsclDocColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.ValProdEsclDocColumn), value, dt750_040.ValProdEsclDocColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ValProdEsclDoc(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.ValProdEsclDocColumn), dt750_040.ValProdEsclDocColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PlusvEsclPat() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.PlusvEsclPatColumn), dt750_040.PlusvEsclPatColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.PlusvEsclPatColumn), value, dt750_040.PlusvEsclPatColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PlusvEsclPat(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.PlusvEsclPatColumn), dt750_040.PlusvEsclPatColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PlusvEsclDoc() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.PlusvEsclDocColumn), dt750_040.PlusvEsclDocColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.PlusvEsclDocColumn), value, dt750_040.PlusvEsclDocColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PlusvEsclDoc(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.PlusvEsclDocColumn), dt750_040.PlusvEsclDocColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PatentAgevPrec() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.PatentAgevPrecColumn), dt750_040.PatentAgevPrecColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.PatentAgevPrecColumn), value, dt750_040.PatentAgevPrecColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PatentAgevPrec(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.PatentAgevPrecColumn), dt750_040.PatentAgevPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property PatentRecTass() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.PatentRecTassColumn), dt750_040.PatentRecTassColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.PatentRecTassColumn), value, dt750_040.PatentRecTassColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PatentRecTass(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.PatentRecTassColumn), dt750_040.PatentRecTassColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EccPrDichCre190 and CompF24Cre190 are independent columns that share a suffix. Neither
        ''' property reads or updates the other.
        ''' </summary>
        Public Property EccPrDichCre190() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.EccPrDichCre190Column), dt750_040.EccPrDichCre190Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.EccPrDichCre190Column), value, dt750_040.EccPrDichCre190Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property EccPrDichCre190(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.EccPrDichCre190Column), dt750_040.EccPrDichCre190Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CompF24Cre190() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CompF24Cre190Column), dt750_040.CompF24Cre190Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Of Long)(MyBase.Item(dt750_040.CompF24Cre190Column), value, dt750_040.CompF24Cre190Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CompF24Cre190(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dt750_040.CompF24Cre190Column), dt750_040.CompF24Cre190Column.ColumnName, bolNegative)
            End Get
        End Property


    End Class

End Class
