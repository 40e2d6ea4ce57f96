Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_072Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each amount has a read/write property and a ReadOnly overload that takes a Boolean. The
        ''' parameterless getter always passes False as the sign option, so TotaleDetIntAtt returns
        ''' the same as TotaleDetIntAtt(False).
        ''' </summary>
        Property TotaleDetIntAtt() As Decimal
            Get
                ' The raw cell from the row indexer is passed together with the column name, and
                ' GetFieldDec handles the conversion, including a DBNull cell. The column is named
                ' twice, so a copied block must change both names or it will read one column and
                ' report it under another.
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.TotaleDetIntAttColumn), Me.dtIMP_072.TotaleDetIntAttColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                ' Writes go through SetField with the current cell, the new value and the column
                ' name, not straight through the row indexer. The same two-name rule as the getter
                ' applies.
                Me.SetField(Me.Item(Me.dtIMP_072.TotaleDetIntAttColumn), Value, Me.dtIMP_072.TotaleDetIntAttColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload has no setter. Bridator only difference is forwarding bolNegative unchanged to
        ''' GetFieldDec, so all writes still go through the parameterless property.
        ''' </summary>
        ReadOnly Property TotaleDetIntAtt(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.TotaleDetIntAttColumn), Me.dtIMP_072.TotaleDetIntAttColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pattern as TotaleDetIntAtt. A new amount column should repeat both the read/write
        ''' property and the Boolean overload so callers can use either form.
        ''' </summary>
        Property OneriAttivi() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.OneriAttiviColumn), Me.dtIMP_072.OneriAttiviColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me.Item(Me.dtIMP_072.OneriAttiviColumn), Value, Me.dtIMP_072.OneriAttiviColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property OneriAttivi(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.OneriAttiviColumn), Me.dtIMP_072.OneriAttiviColumn.ColumnName, bolNegative)
            End Get
        End Property

        Property ProvAttiviPrec() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.ProvAttiviPrecColumn), Me.dtIMP_072.ProvAttiviPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me.Item(Me.dtIMP_072.ProvAttiviPrecColumn), Value, Me.dtIMP_072.ProvAttiviPrecColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property ProvAttiviPrec(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.ProvAttiviPrecColumn), Me.dtIMP_072.ProvAttiviPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pattern; IntDed(False) and IntDed return the same value.
        ''' </summary>
        Property IntDed() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.IntDedColumn), Me.dtIMP_072.IntDedColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me.Item(Me.dtIMP_072.IntDedColumn), Value, Me.dtIMP_072.IntDedColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property IntDed(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.IntDedColumn), Me.dtIMP_072.IntDedColumn.ColumnName, bolNegative)
            End Get
        End Property

        Property EccIndedPrec() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.EccIndedPrecColumn), Me.dtIMP_072.EccIndedPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me.Item(Me.dtIMP_072.EccIndedPrecColumn), Value, Me.dtIMP_072.EccIndedPrecColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property EccIndedPrec(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.EccIndedPrecColumn), Me.dtIMP_072.EccIndedPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Property IntOnePassSocBen() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.IntOnePassSocBenColumn), Me.dtIMP_072.IntOnePassSocBenColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me.Item(Me.dtIMP_072.IntOnePassSocBenColumn), Value, Me.dtIMP_072.IntOnePassSocBenColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property IntOnePassSocBen(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.IntOnePassSocBenColumn), Me.dtIMP_072.IntOnePassSocBenColumn.ColumnName, bolNegative)
            End Get
        End Property

        Property IntOnePassSocSci() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.IntOnePassSocSciColumn), Me.dtIMP_072.IntOnePassSocSciColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me.Item(Me.dtIMP_072.IntOnePassSocSciColumn), Value, Me.dtIMP_072.IntOnePassSocSciColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property IntOnePassSocSci(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.IntOnePassSocSciColumn), Me.dtIMP_072.IntOnePassSocSciColumn.ColumnName, bolNegative)
            End Get
        End Property

        Property AltriIntPassivi() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.AltriIntPassiviColumn), Me.dtIMP_072.AltriIntPassiviColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me.Item(Me.dtIMP_072.AltriIntPassiviColumn), Value, Me.dtIMP_072.AltriIntPassiviColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property AltriIntPassivi(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.AltriIntPassiviColumn), Me.dtIMP_072.AltriIntPassiviColumn.ColumnName, bolNegative)
            End Get
        End Property

        Property Oneri() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.OneriColumn), Me.dtIMP_072.OneriColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me.Item(Me.dtIMP_072.OneriColumn), Value, Me.dtIMP_072.OneriColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property Oneri(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.OneriColumn), Me.dtIMP_072.OneriColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same pattern. Renaming the column in the table means changing all three references to
        ''' EccRolEsPrecColumn in this block.
        ''' </summary>
        Property EccRolEsPrec() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.EccRolEsPrecColumn), Me.dtIMP_072.EccRolEsPrecColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me.Item(Me.dtIMP_072.EccRolEsPrecColumn), Value, Me.dtIMP_072.EccRolEsPrecColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property EccRolEsPrec(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.EccRolEsPrecColumn), Me.dtIMP_072.EccRolEsPrecColumn.ColumnName, bolNegative)
            End Get
        End Property

        Property DiffValCostProd() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.DiffValCostProdColumn), Me.dtIMP_072.DiffValCostProdColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me.Item(Me.dtIMP_072.DiffValCostProdColumn), Value, Me.dtIMP_072.DiffValCostProdColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property DiffValCostProd(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.DiffValCostProdColumn), Me.dtIMP_072.DiffValCostProdColumn.ColumnName, bolNegative)
            End Get
        End Property

        Property AmmImmobImm() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.AmmImmobImmColumn), Me.dtIMP_072.AmmImmobImmColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me.Item(Me.dtIMP_072.AmmImmobImmColumn), Value, Me.dtIMP_072.AmmImmobImmColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property AmmImmobImm(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.AmmImmobImmColumn), Me.dtIMP_072.AmmImmobImmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Property AmmImmobMat() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.AmmImmobMatColumn), Me.dtIMP_072.AmmImmobMatColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me.Item(Me.dtIMP_072.AmmImmobMatColumn), Value, Me.dtIMP_072.AmmImmobMatColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property AmmImmobMat(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.AmmImmobMatColumn), Me.dtIMP_072.AmmImmobMatColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' CanoniLeasing is the last Decimal amount; the properties after FlagRettFiscRF are Long.
        ''' </summary>
        Property CanoniLeasing() As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.CanoniLeasingColumn), Me.dtIMP_072.CanoniLeasingColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Me.Item(Me.dtIMP_072.CanoniLeasingColumn), Value, Me.dtIMP_072.CanoniLeasingColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property CanoniLeasing(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me.Item(Me.dtIMP_072.CanoniLeasingColumn), Me.dtIMP_072.CanoniLeasingColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the only Short property and the only one without a Boolean overload.
        ''' GetFieldShort takes no sign option, so this flag has no negative-value read.
        ''' </summary>
        Property FlagRettFiscRF() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtIMP_072.FlagRettFiscRFColumn), Me.dtIMP_072.FlagRettFiscRFColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me.Item(Me.dtIMP_072.FlagRettFiscRFColumn), Value, Me.dtIMP_072.FlagRettFiscRFColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' From here on the properties are Long and read through GetFieldlong. Keep the helper
        ''' matched to the property type: GetFieldDec for Decimal, GetFieldShort for Short,
        ''' GetFieldlong for Long. Changing a property's type also changes the type every caller
        ''' receives.
        ''' </summary>
        Property RettFiscRF() As Long
            Get
                ' As with the Decimal getters, the parameterless form fixes the sign option to
                ' False.
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.RettFiscRFColumn), Me.dtIMP_072.RettFiscRFColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.RettFiscRFColumn), Value, Me.dtIMP_072.RettFiscRFColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Read-only Long overload. bolNegative is forwarded unchanged to GetFieldlong, and writes
        ''' go only through RettFiscRF without arguments.
        ''' </summary>
        ReadOnly Property RettFiscRF(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.RettFiscRFColumn), Me.dtIMP_072.RettFiscRFColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Same Long pattern as RettFiscRF: a read/write property with False, plus a ReadOnly
        ''' overload forwarding the caller's option.
        ''' </summary>
        Property PlusvSoprAtt() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.PlusvSoprAttColumn), Me.dtIMP_072.PlusvSoprAttColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.PlusvSoprAttColumn), Value, Me.dtIMP_072.PlusvSoprAttColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property PlusvSoprAtt(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.PlusvSoprAttColumn), Me.dtIMP_072.PlusvSoprAttColumn.ColumnName, bolNegative)
            End Get
        End Property

        Property ProvSpeImm() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.ProvSpeImmColumn), Me.dtIMP_072.ProvSpeImmColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.ProvSpeImmColumn), Value, Me.dtIMP_072.ProvSpeImmColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property ProvSpeImm(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.ProvSpeImmColumn), Me.dtIMP_072.ProvSpeImmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Property CompAmm() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.CompAmmColumn), Me.dtIMP_072.CompAmmColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.CompAmmColumn), Value, Me.dtIMP_072.CompAmmColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property CompAmm(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.CompAmmColumn), Me.dtIMP_072.CompAmmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Property OnFiscContr() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.OnFiscContrColumn), Me.dtIMP_072.OnFiscContrColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.OnFiscContrColumn), Value, Me.dtIMP_072.OnFiscContrColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property OnFiscContr(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.OnFiscContrColumn), Me.dtIMP_072.OnFiscContrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Property OnUtSoc() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.OnUtSocColumn), Me.dtIMP_072.OnUtSocColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.OnUtSocColumn), Value, Me.dtIMP_072.OnUtSocColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property OnUtSoc(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.OnUtSocColumn), Me.dtIMP_072.OnUtSocColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Last Long amount. Any column added after it should copy a full block, the property and
        ''' the Boolean overload, so that both forms stay available.
        ''' </summary>
        Property SpeseUltPer() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.SpeseUltPerColumn), Me.dtIMP_072.SpeseUltPerColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me.Item(Me.dtIMP_072.SpeseUltPerColumn), Value, Me.dtIMP_072.SpeseUltPerColumn.ColumnName)
            End Set
        End Property
        ReadOnly Property SpeseUltPer(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dtIMP_072.SpeseUltPerColumn), Me.dtIMP_072.SpeseUltPerColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class
