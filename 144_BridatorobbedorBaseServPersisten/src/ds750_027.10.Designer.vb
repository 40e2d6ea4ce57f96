Option Strict Off
Option Explicit On

Partial Public Class ds750_027
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _750_027Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        
        Public Property S41TotRit() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S41TotRitColumn), Me.dt750_027.S41TotRitColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S41TotRitColumn), value, Me.dt750_027.S41TotRitColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S41TotRit(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S41TotRitColumn), Me.dt750_027.S41TotRitColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceCredDaRest() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceCredDaRestColumn), Me.dt750_027.DedAceCredDaRestColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceCredDaRestColumn), value, Me.dt750_027.DedAceCredDaRestColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceCredDaRest(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceCredDaRestColumn), Me.dt750_027.DedAceCredDaRestColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceSpettante() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceSpettanteColumn), Me.dt750_027.DedAceSpettanteColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceSpettanteColumn), value, Me.dt750_027.DedAceSpettanteColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceSpettante(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceSpettanteColumn), Me.dt750_027.DedAceSpettanteColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceResDichOld() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceResDichOldColumn), Me.dt750_027.DedAceResDichOldColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceResDichOldColumn), value, Me.dt750_027.DedAceResDichOldColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceResDichOld(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceResDichOldColumn), Me.dt750_027.DedAceResDichOldColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceResPrecDich_F() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.DedAceResPrecDich_FColumn), Me.dt750_027.DedAceResPrecDich_FColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceResPrecDich_FColumn), value, Me.dt750_027.DedAceResPrecDich_FColumn.ColumnName)
            End Set
        End Property

        Public Property DedAceResPrecDich() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceResPrecDichColumn), Me.dt750_027.DedAceResPrecDichColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceResPrecDichColumn), value, Me.dt750_027.DedAceResPrecDichColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceResPrecDich(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceResPrecDichColumn), Me.dt750_027.DedAceResPrecDichColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceRicevuto() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceRicevutoColumn), Me.dt750_027.DedAceRicevutoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceRicevutoColumn), value, Me.dt750_027.DedAceRicevutoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceRicevuto(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceRicevutoColumn), Me.dt750_027.DedAceRicevutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceCompensato() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceCompensatoColumn), Me.dt750_027.DedAceCompensatoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceCompensatoColumn), value, Me.dt750_027.DedAceCompensatoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceCompensato(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceCompensatoColumn), Me.dt750_027.DedAceCompensatoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceAttribuito() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceAttribuitoColumn), Me.dt750_027.DedAceAttribuitoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceAttribuitoColumn), value, Me.dt750_027.DedAceAttribuitoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceAttribuito(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceAttribuitoColumn), Me.dt750_027.DedAceAttribuitoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceCeduto() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceCedutoColumn), Me.dt750_027.DedAceCedutoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceCedutoColumn), value, Me.dt750_027.DedAceCedutoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceCeduto(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceCedutoColumn), Me.dt750_027.DedAceCedutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceRimborso() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceRimborsoColumn), Me.dt750_027.DedAceRimborsoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceRimborsoColumn), value, Me.dt750_027.DedAceRimborsoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceRimborso(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceRimborsoColumn), Me.dt750_027.DedAceRimborsoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceTraspCons() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceTraspConsColumn), Me.dt750_027.DedAceTraspConsColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceTraspConsColumn), value, Me.dt750_027.DedAceTraspConsColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceTraspCons(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceTraspConsColumn), Me.dt750_027.DedAceTraspConsColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceResiduo() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceResiduoColumn), Me.dt750_027.DedAceResiduoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceResiduoColumn), value, Me.dt750_027.DedAceResiduoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceResiduo(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceResiduoColumn), Me.dt750_027.DedAceResiduoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DedAceRiversato() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceRiversatoColumn), Me.dt750_027.DedAceRiversatoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.DedAceRiversatoColumn), value, Me.dt750_027.DedAceRiversatoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DedAceRiversato(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.DedAceRiversatoColumn), Me.dt750_027.DedAceRiversatoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Incr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45IncrColumn), Me.dt750_027.S45IncrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45IncrColumn), value, Me.dt750_027.S45IncrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Incr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45IncrColumn), Me.dt750_027.S45IncrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Decr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45DecrColumn), Me.dt750_027.S45DecrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45DecrColumn), value, Me.dt750_027.S45DecrColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Decr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45DecrColumn), Me.dt750_027.S45DecrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Rid() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45RidColumn), Me.dt750_027.S45RidColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45RidColumn), value, Me.dt750_027.S45RidColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Rid(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45RidColumn), Me.dt750_027.S45RidColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Diff() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45DiffColumn), Me.dt750_027.S45DiffColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45DiffColumn), value, Me.dt750_027.S45DiffColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45Diff(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45DiffColumn), Me.dt750_027.S45DiffColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45PatrNettoCalc() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.S45PatrNettoCalcColumn), Me.dt750_027.S45PatrNettoCalcColumn.ColumnName)
            End Get
            Set
                If Not ("0|1".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna S45PatrNettoCalc della tabella 750_027", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_027.S45PatrNettoCalcColumn), value, Me.dt750_027.S45PatrNettoCalcColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property S45PatrNetto() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45PatrNettoColumn), Me.dt750_027.S45PatrNettoColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45PatrNettoColumn), value, Me.dt750_027.S45PatrNettoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45PatrNetto(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45PatrNettoColumn), Me.dt750_027.S45PatrNettoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Flag() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.S45FlagColumn), Me.dt750_027.S45FlagColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45FlagColumn), value, Me.dt750_027.S45FlagColumn.ColumnName)
            End Set
        End Property

        Public Property S45GG() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_027.S45GGColumn), Me.dt750_027.S45GGColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45GGColumn), value, Me.dt750_027.S45GGColumn.ColumnName)
            End Set
        End Property

        Public Property S45MinImp() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45MinImpColumn), Me.dt750_027.S45MinImpColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45MinImpColumn), value, Me.dt750_027.S45MinImpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S45MinImp(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45MinImpColumn), Me.dt750_027.S45MinImpColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S45Rend() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_027.S45RendColumn), Me.dt750_027.S45RendColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_027.S45RendColumn), value, Me.dt750_027.S45RendColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
