Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class ds750_358
    Inherits DataSetBase
    
    Partial Public Class _750_358Row
        Inherits DataRowBase
        
        Public Overloads Property G10_VarAumVal25() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G10_VarAumVal25Column), Me.dt750_358.G10_VarAumVal25Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G10_VarAumVal25Column), value, Me.dt750_358.G10_VarAumVal25Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G10_VarAumVal25(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G10_VarAumVal25Column), Me.dt750_358.G10_VarAumVal25Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property G10_VarAumCod26() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_358.G10_VarAumCod26Column), Me.dt750_358.G10_VarAumCod26Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G10_VarAumCod26Column), value, Me.dt750_358.G10_VarAumCod26Column.ColumnName)
            End Set
        End Property
        
        Public Overloads Property G10_VarAumVal26() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G10_VarAumVal26Column), Me.dt750_358.G10_VarAumVal26Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G10_VarAumVal26Column), value, Me.dt750_358.G10_VarAumVal26Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G10_VarAumVal26(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G10_VarAumVal26Column), Me.dt750_358.G10_VarAumVal26Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property G10_VarAumCod99() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_358.G10_VarAumCod99Column), Me.dt750_358.G10_VarAumCod99Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G10_VarAumCod99Column), value, Me.dt750_358.G10_VarAumCod99Column.ColumnName)
            End Set
        End Property
        
        Public Overloads Property G10_AltriCompPosDivS() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G10_AltriCompPosDivSColumn), Me.dt750_358.G10_AltriCompPosDivSColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G10_AltriCompPosDivSColumn), value, Me.dt750_358.G10_AltriCompPosDivSColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G10_AltriCompPosDivS(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G10_AltriCompPosDivSColumn), Me.dt750_358.G10_AltriCompPosDivSColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G10_TotAltriCompPos() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G10_TotAltriCompPosColumn), Me.dt750_358.G10_TotAltriCompPosColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G10_TotAltriCompPosColumn), value, Me.dt750_358.G10_TotAltriCompPosColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G10_TotAltriCompPos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G10_TotAltriCompPosColumn), Me.dt750_358.G10_TotAltriCompPosColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G11_ReddArt32() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G11_ReddArt32Column), Me.dt750_358.G11_ReddArt32Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G11_ReddArt32Column), value, Me.dt750_358.G11_ReddArt32Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G11_ReddArt32(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G11_ReddArt32Column), Me.dt750_358.G11_ReddArt32Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G12_TotCompPos() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G12_TotCompPosColumn), Me.dt750_358.G12_TotCompPosColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G12_TotCompPosColumn), value, Me.dt750_358.G12_TotCompPosColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G12_TotCompPos(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G12_TotCompPosColumn), Me.dt750_358.G12_TotCompPosColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G13_EsistIniziaArt92() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G13_EsistIniziaArt92Column), Me.dt750_358.G13_EsistIniziaArt92Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G13_EsistIniziaArt92Column), value, Me.dt750_358.G13_EsistIniziaArt92Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G13_EsistIniziaArt92(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G13_EsistIniziaArt92Column), Me.dt750_358.G13_EsistIniziaArt92Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G13_EsistIniziaArt93() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G13_EsistIniziaArt93Column), Me.dt750_358.G13_EsistIniziaArt93Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G13_EsistIniziaArt93Column), value, Me.dt750_358.G13_EsistIniziaArt93Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G13_EsistIniziaArt93(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G13_EsistIniziaArt93Column), Me.dt750_358.G13_EsistIniziaArt93Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G13_EsistIniziaArt94() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G13_EsistIniziaArt94Column), Me.dt750_358.G13_EsistIniziaArt94Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G13_EsistIniziaArt94Column), value, Me.dt750_358.G13_EsistIniziaArt94Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G13_EsistIniziaArt94(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G13_EsistIniziaArt94Column), Me.dt750_358.G13_EsistIniziaArt94Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G13_TotEsistIniziali() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G13_TotEsistInizialiColumn), Me.dt750_358.G13_TotEsistInizialiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G13_TotEsistInizialiColumn), value, Me.dt750_358.G13_TotEsistInizialiColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G13_TotEsistIniziali(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G13_TotEsistInizialiColumn), Me.dt750_358.G13_TotEsistInizialiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G15_CostiMatPrime() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G15_CostiMatPrimeColumn), Me.dt750_358.G15_CostiMatPrimeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G15_CostiMatPrimeColumn), value, Me.dt750_358.G15_CostiMatPrimeColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G15_CostiMatPrime(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G15_CostiMatPrimeColumn), Me.dt750_358.G15_CostiMatPrimeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G16_TotSpeseLavDip() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G16_TotSpeseLavDipColumn), Me.dt750_358.G16_TotSpeseLavDipColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G16_TotSpeseLavDipColumn), value, Me.dt750_358.G16_TotSpeseLavDipColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G16_TotSpeseLavDip(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G16_TotSpeseLavDipColumn), Me.dt750_358.G16_TotSpeseLavDipColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G17_UtiliAssociati() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G17_UtiliAssociatiColumn), Me.dt750_358.G17_UtiliAssociatiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G17_UtiliAssociatiColumn), value, Me.dt750_358.G17_UtiliAssociatiColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G17_UtiliAssociati(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G17_UtiliAssociatiColumn), Me.dt750_358.G17_UtiliAssociatiColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G18_QuoteAmmortament() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G18_QuoteAmmortamentColumn), Me.dt750_358.G18_QuoteAmmortamentColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G18_QuoteAmmortamentColumn), value, Me.dt750_358.G18_QuoteAmmortamentColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G18_QuoteAmmortament(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G18_QuoteAmmortamentColumn), Me.dt750_358.G18_QuoteAmmortamentColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G19_BeniNoSupEuro516() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G19_BeniNoSupEuro516Column), Me.dt750_358.G19_BeniNoSupEuro516Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G19_BeniNoSupEuro516Column), value, Me.dt750_358.G19_BeniNoSupEuro516Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G19_BeniNoSupEuro516(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G19_BeniNoSupEuro516Column), Me.dt750_358.G19_BeniNoSupEuro516Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property G20_CanoniLocFinanzi() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G20_CanoniLocFinanziColumn), Me.dt750_358.G20_CanoniLocFinanziColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G20_CanoniLocFinanziColumn), value, Me.dt750_358.G20_CanoniLocFinanziColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G20_CanoniLocFinanzi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G20_CanoniLocFinanziColumn), Me.dt750_358.G20_CanoniLocFinanziColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property G22_VarDimCod01() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_358.G22_VarDimCod01Column), Me.dt750_358.G22_VarDimCod01Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G22_VarDimCod01Column), value, Me.dt750_358.G22_VarDimCod01Column.ColumnName)
            End Set
        End Property
        
        Public Overloads Property G22_DedAttAgrit() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G22_DedAttAgritColumn), Me.dt750_358.G22_DedAttAgritColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G22_DedAttAgritColumn), value, Me.dt750_358.G22_DedAttAgritColumn.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G22_DedAttAgrit(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G22_DedAttAgritColumn), Me.dt750_358.G22_DedAttAgritColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property G22_VarDimCod02() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_358.G22_VarDimCod02Column), Me.dt750_358.G22_VarDimCod02Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G22_VarDimCod02Column), value, Me.dt750_358.G22_VarDimCod02Column.ColumnName)
            End Set
        End Property
        
        Public Overloads Property G22_VarDimVal02() As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G22_VarDimVal02Column), Me.dt750_358.G22_VarDimVal02Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G22_VarDimVal02Column), value, Me.dt750_358.G22_VarDimVal02Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property G22_VarDimVal02(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(Me.dt750_358.G22_VarDimVal02Column), Me.dt750_358.G22_VarDimVal02Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property G22_VarDimCod03() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_358.G22_VarDimCod03Column), Me.dt750_358.G22_VarDimCod03Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_358.G22_VarDimCod03Column), value, Me.dt750_358.G22_VarDimCod03Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
