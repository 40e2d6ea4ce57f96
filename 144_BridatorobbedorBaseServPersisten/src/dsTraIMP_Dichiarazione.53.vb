Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase


    ''' <summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _IMP_072Row
        Inherits DataRowBase


        ''' <summary>
        ''' Each amount comes as a pair. This read-write property always reads with the negative
        ''' flag set to False. The read-only overload that takes a Boolean passes the caller's flag
        ''' to the base reader unchanged. Both must point at the same column, or the two readings of
        ''' one amount would come from different cells.
        ''' </summary>
        Public Property VarRim() As Long
            Get
                ' The column object selects the cell, and bridator ColumnName goes to the base method
                ' alongside it. Take both from the same column when copying this pattern to a new
                ' amount.
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarRimColumn), dtIMP_072.VarRimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The file compiles with Option Strict Off, so a caller may assign a Double or
                ' Decimal here. VB narrows it implicitly with banker's rounding: 2.5 stores 2 and
                ' 3.5 stores 4. A value outside the Long range raises OverflowException before
                ' SetField runs.
                MyBase.SetField(MyBase.Item(dtIMP_072.VarRimColumn), value, dtIMP_072.VarRimColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB tells this overload apart from the parameterless VarRim by bridator argument list. So
        ''' VarRim reads with False, while VarRim(True) or VarRim(False) reads with the flag the
        ''' caller gives.
        ''' </summary>
        Public ReadOnly Property VarRim(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.VarRimColumn), dtIMP_072.VarRimColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property SpeMan() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.SpeManColumn), dtIMP_072.SpeManColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtIMP_072.SpeManColumn), value, dtIMP_072.SpeManColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SpeMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.SpeManColumn), dtIMP_072.SpeManColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property SvalAccMin() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.SvalAccMinColumn), dtIMP_072.SvalAccMinColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtIMP_072.SvalAccMinColumn), value, dtIMP_072.SvalAccMinColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SvalAccMin(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.SvalAccMinColumn), dtIMP_072.SvalAccMinColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property RegForfSocAgr() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.RegForfSocAgrColumn), dtIMP_072.RegForfSocAgrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtIMP_072.RegForfSocAgrColumn), value, dtIMP_072.RegForfSocAgrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RegForfSocAgr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.RegForfSocAgrColumn), dtIMP_072.RegForfSocAgrColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property SpeseMezziTrasp() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.SpeseMezziTraspColumn), dtIMP_072.SpeseMezziTraspColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtIMP_072.SpeseMezziTraspColumn), value, dtIMP_072.SpeseMezziTraspColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SpeseMezziTrasp(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.SpeseMezziTraspColumn), dtIMP_072.SpeseMezziTraspColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property SpeCompNegQuoDed() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.SpeCompNegQuoDedColumn), dtIMP_072.SpeCompNegQuoDedColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtIMP_072.SpeCompNegQuoDedColumn), value, dtIMP_072.SpeCompNegQuoDedColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SpeCompNegQuoDed(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.SpeCompNegQuoDedColumn), dtIMP_072.SpeCompNegQuoDedColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property SpeCompNegLim() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.SpeCompNegLimColumn), dtIMP_072.SpeCompNegLimColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtIMP_072.SpeCompNegLimColumn), value, dtIMP_072.SpeCompNegLimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SpeCompNegLim(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.SpeCompNegLimColumn), dtIMP_072.SpeCompNegLimColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property RegForfAutotrasp() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.RegForfAutotraspColumn), dtIMP_072.RegForfAutotraspColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtIMP_072.RegForfAutotraspColumn), value, dtIMP_072.RegForfAutotraspColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RegForfAutotrasp(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.RegForfAutotraspColumn), dtIMP_072.RegForfAutotraspColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property NolOccNaviTrasp() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.NolOccNaviTraspColumn), dtIMP_072.NolOccNaviTraspColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtIMP_072.NolOccNaviTraspColumn), value, dtIMP_072.NolOccNaviTraspColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property NolOccNaviTrasp(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.NolOccNaviTraspColumn), dtIMP_072.NolOccNaviTraspColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property RegForfAttProd() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.RegForfAttProdColumn), dtIMP_072.RegForfAttProdColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtIMP_072.RegForfAttProdColumn), value, dtIMP_072.RegForfAttProdColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RegForfAttProd(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.RegForfAttProdColumn), dtIMP_072.RegForfAttProdColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property ImpMarTonnage() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.ImpMarTonnageColumn), dtIMP_072.ImpMarTonnageColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtIMP_072.ImpMarTonnageColumn), value, dtIMP_072.ImpMarTonnageColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpMarTonnage(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.ImpMarTonnageColumn), dtIMP_072.ImpMarTonnageColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property PlusvCessAz() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.PlusvCessAzColumn), dtIMP_072.PlusvCessAzColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtIMP_072.PlusvCessAzColumn), value, dtIMP_072.PlusvCessAzColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PlusvCessAz(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.PlusvCessAzColumn), dtIMP_072.PlusvCessAzColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property AltriProvNoCompRedd() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.AltriProvNoCompReddColumn), dtIMP_072.AltriProvNoCompReddColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtIMP_072.AltriProvNoCompReddColumn), value, dtIMP_072.AltriProvNoCompReddColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltriProvNoCompRedd(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.AltriProvNoCompReddColumn), dtIMP_072.AltriProvNoCompReddColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property DedForfImpCarb() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.DedForfImpCarbColumn), dtIMP_072.DedForfImpCarbColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtIMP_072.DedForfImpCarbColumn), value, dtIMP_072.DedForfImpCarbColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedForfImpCarb(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.DedForfImpCarbColumn), dtIMP_072.DedForfImpCarbColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property ContrViadottoGenova() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.ContrViadottoGenovaColumn), dtIMP_072.ContrViadottoGenovaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtIMP_072.ContrViadottoGenovaColumn), value, dtIMP_072.ContrViadottoGenovaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ContrViadottoGenova(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.ContrViadottoGenovaColumn), dtIMP_072.ContrViadottoGenovaColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property ContrAltriCompNeg() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.ContrAltriCompNegColumn), dtIMP_072.ContrAltriCompNegColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtIMP_072.ContrAltriCompNegColumn), value, dtIMP_072.ContrAltriCompNegColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ContrAltriCompNeg(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.ContrAltriCompNegColumn), dtIMP_072.ContrAltriCompNegColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property AltreRettFisc() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.AltreRettFiscColumn), dtIMP_072.AltreRettFiscColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtIMP_072.AltreRettFiscColumn), value, dtIMP_072.AltreRettFiscColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltreRettFisc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtIMP_072.AltreRettFiscColumn), dtIMP_072.AltreRettFiscColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' From here on the amounts are Decimal and go through GetFieldDec instead of GetFieldlong.
        ''' The sixteen amounts above are whole-number Long values. If an amount's type changes,
        ''' change bridator getter, setter and flagged overload together so they keep agreeing.
        ''' </summary>
        Public Property DivSocEstCont() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dtIMP_072.DivSocEstContColumn), dtIMP_072.DivSocEstContColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                ' A Long assigned here widens to Decimal without loss, so moving a value from one
                ' of the Long amounts above keeps it exact. Under Option Strict Off a Double is
                ' also accepted and converted implicitly.
                MyBase.SetField(MyBase.Item(dtIMP_072.DivSocEstContColumn), value, dtIMP_072.DivSocEstContColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same flag passing as the Long overloads, but the result keeps any fractional part that
        ''' GetFieldDec returns.
        ''' </summary>
        Public ReadOnly Property DivSocEstCont(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dtIMP_072.DivSocEstContColumn), dtIMP_072.DivSocEstContColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property TrasfAz() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dtIMP_072.TrasfAzColumn), dtIMP_072.TrasfAzColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dtIMP_072.TrasfAzColumn), value, dtIMP_072.TrasfAzColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TrasfAz(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dtIMP_072.TrasfAzColumn), dtIMP_072.TrasfAzColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property TotaleProspRol() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dtIMP_072.TotaleProspRolColumn), dtIMP_072.TotaleProspRolColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dtIMP_072.TotaleProspRolColumn), value, dtIMP_072.TotaleProspRolColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotaleProspRol(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dtIMP_072.TotaleProspRolColumn), dtIMP_072.TotaleProspRolColumn.ColumnName, bolNegative)
            End Get
        End Property


        Public Property Rol() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dtIMP_072.RolColumn), dtIMP_072.RolColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dtIMP_072.RolColumn), value, dtIMP_072.RolColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Rol(ByVal bolNegative As Boolean) As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dtIMP_072.RolColumn), dtIMP_072.RolColumn.ColumnName, bolNegative)
            End Get
        End Property


        ''' <summary>
        ''' This amount has only the parameterless form, so it is always read with the flag set to
        ''' False. A call written as RolDed(True) does not compile against this class.
        ''' </summary>
        Public Property RolDed() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dtIMP_072.RolDedColumn), dtIMP_072.RolDedColumn.ColumnName, False)
            End Get
            Set(ByVal value As Decimal)
                MyBase.SetField(MyBase.Item(dtIMP_072.RolDedColumn), value, dtIMP_072.RolDedColumn.ColumnName)
            End Set
        End Property


    End Class


End Class
