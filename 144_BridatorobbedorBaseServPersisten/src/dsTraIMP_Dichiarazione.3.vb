Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_001Row
        Inherits DataRowBase

        ''' <summary>
        ''' Every property follows one pattern: the row indexer fetches the raw value of the column,
        ''' and the column's own ColumnName is passed along with it. Renaming a column in the table
        ''' therefore keeps the name given to the base helpers in step without editing this class.
        ''' </summary>
        Public Property FinPer() As String
            Get
                ' Reading through the DataRow indexer throws DeletedRowInaccessibleException once
                ' the row has been deleted, and the same holds for every getter here.
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.FinPerColumn), Me.dtIMP_001.FinPerColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' The property does no check or conversion of bridator own, so whatever SetField does
                ' with the value is the only handling it gets. Writing to a deleted row fails the
                ' same way as reading.
                MyBase.SetField(Me(Me.dtIMP_001.FinPerColumn), Value, Me.dtIMP_001.FinPerColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The flag is kept as text rather than Boolean, so this property lets any string through
        ''' as given.
        ''' </summary>
        Public Property Simulazione() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.SimulazioneColumn), Me.dtIMP_001.SimulazioneColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.SimulazioneColumn), Value, Me.dtIMP_001.SimulazioneColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Short fields are read with GetFieldShort and written as Short. Changing a column's type
        ''' means changing both the property type and the helper it calls, or the two will disagree.
        ''' </summary>
        Public Property PrgTipoDichCNM() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_001.PrgTipoDichCNMColumn), Me.dtIMP_001.PrgTipoDichCNMColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dtIMP_001.PrgTipoDichCNMColumn), Value, Me.dtIMP_001.PrgTipoDichCNMColumn.ColumnName)
            End Set
        End Property
        Public Property FisDiv() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_001.FisDivColumn), Me.dtIMP_001.FisDivColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dtIMP_001.FisDivColumn), Value, Me.dtIMP_001.FisDivColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' CodFis and ParIva are plain strings with no length or format check here, and are handed
        ''' to SetField exactly as the caller sets them.
        ''' </summary>
        Public Property CodFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.CodFisColumn), Me.dtIMP_001.CodFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.CodFisColumn), Value, Me.dtIMP_001.CodFisColumn.ColumnName)
            End Set
        End Property
        Public Property ParIva() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.ParIvaColumn), Me.dtIMP_001.ParIvaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.ParIvaColumn), Value, Me.dtIMP_001.ParIvaColumn.ColumnName)
            End Set
        End Property
        Public Property Telefono() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.TelefonoColumn), Me.dtIMP_001.TelefonoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.TelefonoColumn), Value, Me.dtIMP_001.TelefonoColumn.ColumnName)
            End Set
        End Property
        Public Property Fax() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.FaxColumn), Me.dtIMP_001.FaxColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.FaxColumn), Value, Me.dtIMP_001.FaxColumn.ColumnName)
            End Set
        End Property
        Public Property NumRegImp() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.NumRegImpColumn), Me.dtIMP_001.NumRegImpColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.NumRegImpColumn), Value, Me.dtIMP_001.NumRegImpColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' As a Short, the rate can hold only whole numbers from -32768 to 32767, so a fractional
        ''' rate cannot be stored through this property.
        ''' </summary>
        Public Property AliIres() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_001.AliIresColumn), Me.dtIMP_001.AliIresColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dtIMP_001.AliIresColumn), Value, Me.dtIMP_001.AliIresColumn.ColumnName)
            End Set
        End Property
        Public Property AliIrap() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_001.AliIrapColumn), Me.dtIMP_001.AliIrapColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dtIMP_001.AliIrapColumn), Value, Me.dtIMP_001.AliIrapColumn.ColumnName)
            End Set
        End Property
        Public Property Cognome() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.CognomeColumn), Me.dtIMP_001.CognomeColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.CognomeColumn), Value, Me.dtIMP_001.CognomeColumn.ColumnName)
            End Set
        End Property
        Public Property Nome() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.NomeColumn), Me.dtIMP_001.NomeColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.NomeColumn), Value, Me.dtIMP_001.NomeColumn.ColumnName)
            End Set
        End Property
        Public Property Cittad() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.CittadColumn), Me.dtIMP_001.CittadColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.CittadColumn), Value, Me.dtIMP_001.CittadColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The birth date is text, not Date. This property neither parses it nor checks bridator format,
        ''' so sorting or comparing values compares strings.
        ''' </summary>
        Public Property DatNas() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.DatNasColumn), Me.dtIMP_001.DatNasColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.DatNasColumn), Value, Me.dtIMP_001.DatNasColumn.ColumnName)
            End Set
        End Property
        Public Property Sesso() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.SessoColumn), Me.dtIMP_001.SessoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.SessoColumn), Value, Me.dtIMP_001.SessoColumn.ColumnName)
            End Set
        End Property
        Public Property CodComNas() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.CodComNasColumn), Me.dtIMP_001.CodComNasColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.CodComNasColumn), Value, Me.dtIMP_001.CodComNasColumn.ColumnName)
            End Set
        End Property
        Public Property ComNas() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.ComNasColumn), Me.dtIMP_001.ComNasColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.ComNasColumn), Value, Me.dtIMP_001.ComNasColumn.ColumnName)
            End Set
        End Property
        Public Property ProNas() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.ProNasColumn), Me.dtIMP_001.ProNasColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.ProNasColumn), Value, Me.dtIMP_001.ProNasColumn.ColumnName)
            End Set
        End Property
        Public Property Sigla() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.SiglaColumn), Me.dtIMP_001.SiglaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.SiglaColumn), Value, Me.dtIMP_001.SiglaColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' StaEst, CodEst and FisEst are independent of the domestic address fields, and nothing in
        ''' this row clears one group when the other is filled.
        ''' </summary>
        Public Property StaEst() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.StaEstColumn), Me.dtIMP_001.StaEstColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.StaEstColumn), Value, Me.dtIMP_001.StaEstColumn.ColumnName)
            End Set
        End Property
        Public Property CodEst() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.CodEstColumn), Me.dtIMP_001.CodEstColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.CodEstColumn), Value, Me.dtIMP_001.CodEstColumn.ColumnName)
            End Set
        End Property
        Public Property FisEst() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.FisEstColumn), Me.dtIMP_001.FisEstColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.FisEstColumn), Value, Me.dtIMP_001.FisEstColumn.ColumnName)
            End Set
        End Property
        Public Property RagSoc() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.RagSocColumn), Me.dtIMP_001.RagSocColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.RagSocColumn), Value, Me.dtIMP_001.RagSocColumn.ColumnName)
            End Set
        End Property
        Public Property CodComFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.CodComFisColumn), Me.dtIMP_001.CodComFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.CodComFisColumn), Value, Me.dtIMP_001.CodComFisColumn.ColumnName)
            End Set
        End Property
        Public Property ComFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.ComFisColumn), Me.dtIMP_001.ComFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.ComFisColumn), Value, Me.dtIMP_001.ComFisColumn.ColumnName)
            End Set
        End Property
        Public Property ProFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.ProFisColumn), Me.dtIMP_001.ProFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.ProFisColumn), Value, Me.dtIMP_001.ProFisColumn.ColumnName)
            End Set
        End Property
        Public Property IndFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.IndFisColumn), Me.dtIMP_001.IndFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.IndFisColumn), Value, Me.dtIMP_001.IndFisColumn.ColumnName)
            End Set
        End Property
        Public Property CapFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.CapFisColumn), Me.dtIMP_001.CapFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.CapFisColumn), Value, Me.dtIMP_001.CapFisColumn.ColumnName)
            End Set
        End Property
        Public Property CodComFor() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.CodComForColumn), Me.dtIMP_001.CodComForColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.CodComForColumn), Value, Me.dtIMP_001.CodComForColumn.ColumnName)
            End Set
        End Property
        Public Property ComFor() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.ComForColumn), Me.dtIMP_001.ComForColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.ComForColumn), Value, Me.dtIMP_001.ComForColumn.ColumnName)
            End Set
        End Property
        Public Property ProFor() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.ProForColumn), Me.dtIMP_001.ProForColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.ProForColumn), Value, Me.dtIMP_001.ProForColumn.ColumnName)
            End Set
        End Property
        Public Property IndFor() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.IndForColumn), Me.dtIMP_001.IndForColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.IndForColumn), Value, Me.dtIMP_001.IndForColumn.ColumnName)
            End Set
        End Property
        Public Property CapFor() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_001.CapForColumn), Me.dtIMP_001.CapForColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                MyBase.SetField(Me(Me.dtIMP_001.CapForColumn), Value, Me.dtIMP_001.CapForColumn.ColumnName)
            End Set
        End Property
        Public Property RifConv() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_001.RifConvColumn), Me.dtIMP_001.RifConvColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dtIMP_001.RifConvColumn), Value, Me.dtIMP_001.RifConvColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Kept apart from AliIres. Nothing in this row ties the two together, so setting one never
        ''' updates the other.
        ''' </summary>
        Public Property CalcAliIres() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtIMP_001.CalcAliIresColumn), Me.dtIMP_001.CalcAliIresColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                MyBase.SetField(Me(Me.dtIMP_001.CalcAliIresColumn), Value, Me.dtIMP_001.CalcAliIresColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This is the only Decimal field in the row, and the only one whose getter passes an extra
        ''' argument to bridator base helper.
        ''' </summary>
        Public Property IRES_2_1() As Decimal
            Get
                ' The False flag belongs to this column's call to GetFieldDec. Copying this getter
                ' for another Decimal column carries the flag along, so it has to be chosen again
                ' for each column.
                Return MyBase.GetFieldDec(Me(Me.dtIMP_001.IRES_2_1Column), Me.dtIMP_001.IRES_2_1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetField(Me(Me.dtIMP_001.IRES_2_1Column), Value, Me.dtIMP_001.IRES_2_1Column.ColumnName)
            End Set
        End Property
    End Class

End Class
