Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

#Region "dtBIL_006"

    ''' Class: _BIL_006Row
    ''' 
    ''' Represents strongly named DataRow class.
    Partial Public Class _BIL_006Row
        Inherits DataRowBase


#Region "Restricted Fields"


#Region "RisConso"
        ''' <summary>
        ''' RisConso exists only as this flagged read. It has no parameterless getter and no setter,
        ''' so this row class gives no way to write the column, and every caller must pass a flag
        ''' explicitly.
        ''' </summary>
        Public ReadOnly Property RisConso(ByVal bolNegative As Boolean) As Long
            Get
                ' The flag goes to GetFieldlong unchanged, exactly as in the flagged overloads of
                ' the other amounts.
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RisConsoColumn), dtBIL_006.RisConsoColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "CapTerzi"
        ''' <summary>
        ''' Each amount comes in two forms: this read/write property, whose getter always passes
        ''' False, and a read-only overload that takes the flag. Calling the overload with False
        ''' gives the same result as this getter. The type is Long, so figures are held as whole
        ''' numbers with no fractional part.
        ''' </summary>
        Public Property CapTerzi() As Long
            Get
                ' The cell and the name passed here both come from CapTerziColumn. Each accessor
                ' takes the column and bridator ColumnName from the same table property, and the pair
                ' must stay matched if a column is renamed or copied from another block.
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.CapTerziColumn), dtBIL_006.CapTerziColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' Nothing in the setter adjusts the sign: value reaches SetField exactly as
                ' passed. A caller that reads with the flag set and writes the result back must
                ' deal with the sign itself.
                MyBase.SetField(MyBase.Item(dtBIL_006.CapTerziColumn), value, dtBIL_006.CapTerziColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Being read-only, this overload cannot store anything, so the flag only shapes what this
        ''' read returns. Writes go through the parameterless property alone.
        ''' </summary>
        Public ReadOnly Property CapTerzi(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.CapTerziColumn), dtBIL_006.CapTerziColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "UtileTerzi"
        Public Property UtileTerzi() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.UtileTerziColumn), dtBIL_006.UtileTerziColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.UtileTerziColumn), value, dtBIL_006.UtileTerziColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property UtileTerzi(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.UtileTerziColumn), dtBIL_006.UtileTerziColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "PatrTerzi"
        Public Property PatrTerzi() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PatrTerziColumn), dtBIL_006.PatrTerziColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.PatrTerziColumn), value, dtBIL_006.PatrTerziColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PatrTerzi(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.PatrTerziColumn), dtBIL_006.PatrTerziColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "TotPNCons"
        Public Property TotPNCons() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.TotPNConsColumn), dtBIL_006.TotPNConsColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.TotPNConsColumn), value, dtBIL_006.TotPNConsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotPNCons(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.TotPNConsColumn), dtBIL_006.TotPNConsColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "RisConsEst"
        Public Property RisConsEst() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RisConsEstColumn), dtBIL_006.RisConsEstColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.RisConsEstColumn), value, dtBIL_006.RisConsEstColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RisConsEst(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.RisConsEstColumn), dtBIL_006.RisConsEstColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "ConsRischiFut"
        Public Property ConsRischiFut() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.ConsRischiFutColumn), dtBIL_006.ConsRischiFutColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.ConsRischiFutColumn), value, dtBIL_006.ConsRischiFutColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ConsRischiFut(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.ConsRischiFutColumn), dtBIL_006.ConsRischiFutColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "IntroPassivo"
        ''' <summary>
        ''' The text notes are read through GetFieldString, which takes no sign flag. That is why
        ''' IntroPassivo, IntroPN and IntroVarPN have no flagged overload and a single read/write
        ''' property each.
        ''' </summary>
        Public Property IntroPassivo() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_006.IntroPassivoColumn), dtBIL_006.IntroPassivoColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dtBIL_006.IntroPassivoColumn), value, dtBIL_006.IntroPassivoColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "IntroPN"
        Public Property IntroPN() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_006.IntroPNColumn), dtBIL_006.IntroPNColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dtBIL_006.IntroPNColumn), value, dtBIL_006.IntroPNColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "IntroVarPN"
        Public Property IntroVarPN() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_006.IntroVarPNColumn), dtBIL_006.IntroVarPNColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(dtBIL_006.IntroVarPNColumn), value, dtBIL_006.IntroVarPNColumn.ColumnName)
            End Set
        End Property
#End Region

#Region "AI"
        ''' <summary>
        ''' The AI and AII blocks repeat the two-form pattern of the amounts above. Each property
        ''' reads the column whose table property has the same name plus the Column suffix, so a new
        ''' column here needs both forms and a matching entry in dtBIL_006.
        ''' </summary>
        Public Property AI() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIColumn), dtBIL_006.AIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AIColumn), value, dtBIL_006.AIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AI(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIColumn), dtBIL_006.AIColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "Q_AI"
        ''' <summary>
        ''' Q_AI has bridator own column and is read and written independently of AI; no value here is
        ''' derived from another field.
        ''' </summary>
        Public Property Q_AI() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.Q_AIColumn), dtBIL_006.Q_AIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.Q_AIColumn), value, dtBIL_006.Q_AIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_AI(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.Q_AIColumn), dtBIL_006.Q_AIColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "AIAttr"
        Public Property AIAttr() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIAttrColumn), dtBIL_006.AIAttrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AIAttrColumn), value, dtBIL_006.AIAttrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIAttr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIAttrColumn), dtBIL_006.AIAttrColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "AIAltreDest"
        Public Property AIAltreDest() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIAltreDestColumn), dtBIL_006.AIAltreDestColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AIAltreDestColumn), value, dtBIL_006.AIAltreDestColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIAltreDest(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIAltreDestColumn), dtBIL_006.AIAltreDestColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "AIIncre"
        Public Property AIIncre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIncreColumn), dtBIL_006.AIIncreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AIIncreColumn), value, dtBIL_006.AIIncreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIIncre(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIncreColumn), dtBIL_006.AIIncreColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "AIDecre"
        Public Property AIDecre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIDecreColumn), dtBIL_006.AIDecreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AIDecreColumn), value, dtBIL_006.AIDecreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIDecre(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIDecreColumn), dtBIL_006.AIDecreColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "AIRicla"
        Public Property AIRicla() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIRiclaColumn), dtBIL_006.AIRiclaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AIRiclaColumn), value, dtBIL_006.AIRiclaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIRicla(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIRiclaColumn), dtBIL_006.AIRiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "AII"
        ''' <summary>
        ''' AII and the properties that follow mirror the AI set one for one: a plain read/write
        ''' form, plus a flagged read-only form.
        ''' </summary>
        Public Property AII() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIColumn), dtBIL_006.AIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AIIColumn), value, dtBIL_006.AIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AII(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIColumn), dtBIL_006.AIIColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "Q_AII"
        Public Property Q_AII() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.Q_AIIColumn), dtBIL_006.Q_AIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.Q_AIIColumn), value, dtBIL_006.Q_AIIColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Q_AII(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.Q_AIIColumn), dtBIL_006.Q_AIIColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "AIIAttr"
        Public Property AIIAttr() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIAttrColumn), dtBIL_006.AIIAttrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AIIAttrColumn), value, dtBIL_006.AIIAttrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIIAttr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIAttrColumn), dtBIL_006.AIIAttrColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "AIIAltreDest"
        Public Property AIIAltreDest() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIAltreDestColumn), dtBIL_006.AIIAltreDestColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AIIAltreDestColumn), value, dtBIL_006.AIIAltreDestColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIIAltreDest(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIAltreDestColumn), dtBIL_006.AIIAltreDestColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "AIIIncre"
        Public Property AIIIncre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIIncreColumn), dtBIL_006.AIIIncreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AIIIncreColumn), value, dtBIL_006.AIIIncreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIIIncre(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIIncreColumn), dtBIL_006.AIIIncreColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "AIIDecre"
        Public Property AIIDecre() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIDecreColumn), dtBIL_006.AIIDecreColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AIIDecreColumn), value, dtBIL_006.AIIDecreColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIIDecre(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIDecreColumn), dtBIL_006.AIIDecreColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region

#Region "AIIRicla"
        Public Property AIIRicla() As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIRiclaColumn), dtBIL_006.AIIRiclaColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_006.AIIRiclaColumn), value, dtBIL_006.AIIRiclaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AIIRicla(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(MyBase.Item(dtBIL_006.AIIRiclaColumn), dtBIL_006.AIIRiclaColumn.ColumnName, bolNegative)
            End Get
        End Property
#End Region


#End Region


    End Class
#End Region

End Class
