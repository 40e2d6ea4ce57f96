Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    Partial Public Class _BIL_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each property below maps to exactly one column and repeats the same read, convert and
        ''' store steps. The column object and the ColumnName passed to the helper must name the
        ''' same column, or the helper receives a name that does not match the cell it is handed.
        ''' </summary>
        Public Property ChkLst_TraContUnNec() As String
            Get
                ' The current cell is read first so the helper works on the value the row holds
                ' now. That can be DBNull.Value when the column has no value.
                Dim oObject As Object = MyBase.Item(dtBIL_088.ChkLst_TraContUnNecColumn)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.ChkLst_TraContUnNecColumn.ColumnName)
                ' The getter assigns oObject back to the column after reading it, so every read is
                ' also a write. It raises the row's ColumnChanging and ColumnChanged events the
                ' way any assignment does, and whatever the helper left in oObject becomes the
                ' stored value. A handler for those events that reads this property raises them
                ' again.
                MyBase.Item(dtBIL_088.ChkLst_TraContUnNecColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                ' The setter reads the cell before converting, the same order as the getter, so
                ' SetField receives the existing value together with the new one.
                Dim oObject As Object = MyBase.Item(dtBIL_088.ChkLst_TraContUnNecColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.ChkLst_TraContUnNecColumn.ColumnName)
                ' The store happens on every set, even when the new value equals the old one, so
                ' change events fire on each call. The value that reaches the row is oObject as
                ' SetField left it, not Value itself.
                MyBase.Item(dtBIL_088.ChkLst_TraContUnNecColumn) = oObject
            End Set
        End Property

        ''' <summary>
        ''' The Yes, No and UnNec checklist columns are written independently. Nothing in these
        ''' accessors keeps them consistent with one another.
        ''' </summary>
        Public Property ChkLst_TraImpYes() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.ChkLst_TraImpYesColumn)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.ChkLst_TraImpYesColumn.ColumnName)
                MyBase.Item(dtBIL_088.ChkLst_TraImpYesColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.ChkLst_TraImpYesColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.ChkLst_TraImpYesColumn.ColumnName)
                MyBase.Item(dtBIL_088.ChkLst_TraImpYesColumn) = oObject
            End Set
        End Property

        Public Property ChkLst_TraImpNo() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.ChkLst_TraImpNoColumn)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.ChkLst_TraImpNoColumn.ColumnName)
                MyBase.Item(dtBIL_088.ChkLst_TraImpNoColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.ChkLst_TraImpNoColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.ChkLst_TraImpNoColumn.ColumnName)
                MyBase.Item(dtBIL_088.ChkLst_TraImpNoColumn) = oObject
            End Set
        End Property

        Public Property ChkLst_TraImpUnNec() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.ChkLst_TraImpUnNecColumn)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.ChkLst_TraImpUnNecColumn.ColumnName)
                MyBase.Item(dtBIL_088.ChkLst_TraImpUnNecColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.ChkLst_TraImpUnNecColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.ChkLst_TraImpUnNecColumn.ColumnName)
                MyBase.Item(dtBIL_088.ChkLst_TraImpUnNecColumn) = oObject
            End Set
        End Property

        Public Property BilValutaWGen() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.BilValutaWGenColumn)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.BilValutaWGenColumn.ColumnName)
                MyBase.Item(dtBIL_088.BilValutaWGenColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.BilValutaWGenColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.BilValutaWGenColumn.ColumnName)
                MyBase.Item(dtBIL_088.BilValutaWGenColumn) = oObject
            End Set
        End Property

        Public Property MailBilValuta() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.MailBilValutaColumn)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.MailBilValutaColumn.ColumnName)
                MyBase.Item(dtBIL_088.MailBilValutaColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.MailBilValutaColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.MailBilValutaColumn.ColumnName)
                MyBase.Item(dtBIL_088.MailBilValutaColumn) = oObject
            End Set
        End Property

        ''' <summary>
        ''' The properties ending in Con have their own columns. Setting a property never changes
        ''' bridator Con counterpart, and the reverse holds too.
        ''' </summary>
        Public Property BilValutaWGenCon() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.BilValutaWGenConColumn)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.BilValutaWGenConColumn.ColumnName)
                MyBase.Item(dtBIL_088.BilValutaWGenConColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.BilValutaWGenConColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.BilValutaWGenConColumn.ColumnName)
                MyBase.Item(dtBIL_088.BilValutaWGenConColumn) = oObject
            End Set
        End Property

        Public Property MailBilValutaCon() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.MailBilValutaConColumn)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.MailBilValutaConColumn.ColumnName)
                MyBase.Item(dtBIL_088.MailBilValutaConColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.MailBilValutaConColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.MailBilValutaConColumn.ColumnName)
                MyBase.Item(dtBIL_088.MailBilValutaConColumn) = oObject
            End Set
        End Property

        Public Property LinguaStp() As Short
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.LinguaStpColumn)
                ' Short columns are read through GetFieldShort rather than GetFieldString.
                ' Changing this property's type means changing the helper call together with the
                ' setter's parameter type.
                Dim oName As Short = MyBase.GetFieldShort(oObject, dtBIL_088.LinguaStpColumn.ColumnName)
                MyBase.Item(dtBIL_088.LinguaStpColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As Short)
                Dim oObject As Object = MyBase.Item(dtBIL_088.LinguaStpColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.LinguaStpColumn.ColumnName)
                MyBase.Item(dtBIL_088.LinguaStpColumn) = oObject
            End Set
        End Property

        Public Property CodiceValutaStp() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.CodiceValutaStpColumn)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.CodiceValutaStpColumn.ColumnName)
                MyBase.Item(dtBIL_088.CodiceValutaStpColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.CodiceValutaStpColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.CodiceValutaStpColumn.ColumnName)
                MyBase.Item(dtBIL_088.CodiceValutaStpColumn) = oObject
            End Set
        End Property

        ''' <summary>
        ''' The print language for the Con set is kept apart from LinguaStp. Each is read and
        ''' written only through bridator own column.
        ''' </summary>
        Public Property LinguaStpCon() As Short
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.LinguaStpConColumn)
                Dim oName As Short = MyBase.GetFieldShort(oObject, dtBIL_088.LinguaStpConColumn.ColumnName)
                MyBase.Item(dtBIL_088.LinguaStpConColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As Short)
                Dim oObject As Object = MyBase.Item(dtBIL_088.LinguaStpConColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.LinguaStpConColumn.ColumnName)
                MyBase.Item(dtBIL_088.LinguaStpConColumn) = oObject
            End Set
        End Property

        Public Property CodiceValutaStpCon() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.CodiceValutaStpConColumn)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.CodiceValutaStpConColumn.ColumnName)
                MyBase.Item(dtBIL_088.CodiceValutaStpConColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.CodiceValutaStpConColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.CodiceValutaStpConColumn.ColumnName)
                MyBase.Item(dtBIL_088.CodiceValutaStpConColumn) = oObject
            End Set
        End Property

        ''' <summary>
        ''' The Long columns have two getters each. Code that switches between the plain and the
        ''' flagged form reads the same stored value, with only the flag passed to GetFieldlong
        ''' changing.
        ''' </summary>
        Public Property RiservaConvCon() As Long
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.RiservaConvConColumn)
                ' The parameterless getter always passes False as the third argument to
                ' GetFieldlong. Callers that need True use the RiservaConvCon(bolNegative)
                ' overload, which reads the same column.
                Dim oName As Long = MyBase.GetFieldlong(oObject, dtBIL_088.RiservaConvConColumn.ColumnName, False)
                MyBase.Item(dtBIL_088.RiservaConvConColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As Long)
                Dim oObject As Object = MyBase.Item(dtBIL_088.RiservaConvConColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.RiservaConvConColumn.ColumnName)
                MyBase.Item(dtBIL_088.RiservaConvConColumn) = oObject
            End Set
        End Property

        ''' <summary>
        ''' This is a read-only overload over the same column as RiservaConvCon(). Only the flag
        ''' handed to GetFieldlong differs, so writes must go through the parameterless property.
        ''' </summary>
        Public ReadOnly Property RiservaConvCon(ByVal bolNegative As Boolean) As Long
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.RiservaConvConColumn)
                ' bolNegative is passed straight to GetFieldlong. This class applies no sign
                ' handling of bridator own.
                Dim oName As Long = MyBase.GetFieldlong(oObject, dtBIL_088.RiservaConvConColumn.ColumnName, bolNegative)
                MyBase.Item(dtBIL_088.RiservaConvConColumn) = oObject
                Return oName
            End Get
        End Property

        Public Property DifferenzaConv() As Long
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.DifferenzaConvColumn)
                ' The parameterless getter fixes the flag to False. Use
                ' DifferenzaConv(bolNegative) to pass True for the same column.
                Dim oName As Long = MyBase.GetFieldlong(oObject, dtBIL_088.DifferenzaConvColumn.ColumnName, False)
                MyBase.Item(dtBIL_088.DifferenzaConvColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As Long)
                Dim oObject As Object = MyBase.Item(dtBIL_088.DifferenzaConvColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.DifferenzaConvColumn.ColumnName)
                MyBase.Item(dtBIL_088.DifferenzaConvColumn) = oObject
            End Set
        End Property

        ''' <summary>
        ''' This is a read-only overload of DifferenzaConv on the same column. There is no setter,
        ''' so values are stored only through the parameterless property.
        ''' </summary>
        Public ReadOnly Property DifferenzaConv(ByVal bolNegative As Boolean) As Long
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.DifferenzaConvColumn)
                Dim oName As Long = MyBase.GetFieldlong(oObject, dtBIL_088.DifferenzaConvColumn.ColumnName, bolNegative)
                MyBase.Item(dtBIL_088.DifferenzaConvColumn) = oObject
                Return oName
            End Get
        End Property

        Public Property UtilePerditaIMP() As Long
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.UtilePerditaIMPColumn)
                ' The parameterless getter fixes the flag to False. Use
                ' UtilePerditaIMP(bolNegative) to pass True for the same column.
                Dim oName As Long = MyBase.GetFieldlong(oObject, dtBIL_088.UtilePerditaIMPColumn.ColumnName, False)
                MyBase.Item(dtBIL_088.UtilePerditaIMPColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As Long)
                Dim oObject As Object = MyBase.Item(dtBIL_088.UtilePerditaIMPColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.UtilePerditaIMPColumn.ColumnName)
                MyBase.Item(dtBIL_088.UtilePerditaIMPColumn) = oObject
            End Set
        End Property

        ''' <summary>
        ''' This is a read-only overload of UtilePerditaIMP on the same column. The caller's flag
        ''' goes unchanged to GetFieldlong, and writes go through the parameterless property.
        ''' </summary>
        Public ReadOnly Property UtilePerditaIMP(ByVal bolNegative As Boolean) As Long
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.UtilePerditaIMPColumn)
                Dim oName As Long = MyBase.GetFieldlong(oObject, dtBIL_088.UtilePerditaIMPColumn.ColumnName, bolNegative)
                MyBase.Item(dtBIL_088.UtilePerditaIMPColumn) = oObject
                Return oName
            End Get
        End Property

        Public Property MancataQuadratura() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.MancataQuadraturaColumn)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.MancataQuadraturaColumn.ColumnName)
                MyBase.Item(dtBIL_088.MancataQuadraturaColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.MancataQuadraturaColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.MancataQuadraturaColumn.ColumnName)
                MyBase.Item(dtBIL_088.MancataQuadraturaColumn) = oObject
            End Set
        End Property

        Public Property Filler07() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.Filler07Column)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.Filler07Column.ColumnName)
                MyBase.Item(dtBIL_088.Filler07Column) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.Filler07Column)
                MyBase.SetField(oObject, Value, dtBIL_088.Filler07Column.ColumnName)
                MyBase.Item(dtBIL_088.Filler07Column) = oObject
            End Set
        End Property

        Public Property Filler08() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.Filler08Column)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.Filler08Column.ColumnName)
                MyBase.Item(dtBIL_088.Filler08Column) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.Filler08Column)
                MyBase.SetField(oObject, Value, dtBIL_088.Filler08Column.ColumnName)
                MyBase.Item(dtBIL_088.Filler08Column) = oObject
            End Set
        End Property

        Public Property Filler09() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.Filler09Column)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.Filler09Column.ColumnName)
                MyBase.Item(dtBIL_088.Filler09Column) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.Filler09Column)
                MyBase.SetField(oObject, Value, dtBIL_088.Filler09Column.ColumnName)
                MyBase.Item(dtBIL_088.Filler09Column) = oObject
            End Set
        End Property

        Public Property Filler10() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.Filler10Column)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.Filler10Column.ColumnName)
                MyBase.Item(dtBIL_088.Filler10Column) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.Filler10Column)
                MyBase.SetField(oObject, Value, dtBIL_088.Filler10Column.ColumnName)
                MyBase.Item(dtBIL_088.Filler10Column) = oObject
            End Set
        End Property

        Public Property SchemaNotaInte() As Short
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.SchemaNotaInteColumn)
                Dim oName As Short = MyBase.GetFieldShort(oObject, dtBIL_088.SchemaNotaInteColumn.ColumnName)
                MyBase.Item(dtBIL_088.SchemaNotaInteColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As Short)
                Dim oObject As Object = MyBase.Item(dtBIL_088.SchemaNotaInteColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.SchemaNotaInteColumn.ColumnName)
                MyBase.Item(dtBIL_088.SchemaNotaInteColumn) = oObject
            End Set
        End Property

        Public Property CompBilOrd() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.CompBilOrdColumn)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.CompBilOrdColumn.ColumnName)
                MyBase.Item(dtBIL_088.CompBilOrdColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.CompBilOrdColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.CompBilOrdColumn.ColumnName)
                MyBase.Item(dtBIL_088.CompBilOrdColumn) = oObject
            End Set
        End Property

        Public Property XBRLSenzaImporti() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.XBRLSenzaImportiColumn)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.XBRLSenzaImportiColumn.ColumnName)
                MyBase.Item(dtBIL_088.XBRLSenzaImportiColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.XBRLSenzaImportiColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.XBRLSenzaImportiColumn.ColumnName)
                MyBase.Item(dtBIL_088.XBRLSenzaImportiColumn) = oObject
            End Set
        End Property

        Public Property XBRLConDichConf() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.XBRLConDichConfColumn)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.XBRLConDichConfColumn.ColumnName)
                MyBase.Item(dtBIL_088.XBRLConDichConfColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.XBRLConDichConfColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.XBRLConDichConfColumn.ColumnName)
                MyBase.Item(dtBIL_088.XBRLConDichConfColumn) = oObject
            End Set
        End Property

        Public Property MetodoRendiconto() As Short
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.MetodoRendicontoColumn)
                Dim oName As Short = MyBase.GetFieldShort(oObject, dtBIL_088.MetodoRendicontoColumn.ColumnName)
                MyBase.Item(dtBIL_088.MetodoRendicontoColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As Short)
                Dim oObject As Object = MyBase.Item(dtBIL_088.MetodoRendicontoColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.MetodoRendicontoColumn.ColumnName)
                MyBase.Item(dtBIL_088.MetodoRendicontoColumn) = oObject
            End Set
        End Property

        Public Property TassoUtilizzata() As Short
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.TassoUtilizzataColumn)
                Dim oName As Short = MyBase.GetFieldShort(oObject, dtBIL_088.TassoUtilizzataColumn.ColumnName)
                MyBase.Item(dtBIL_088.TassoUtilizzataColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As Short)
                Dim oObject As Object = MyBase.Item(dtBIL_088.TassoUtilizzataColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.TassoUtilizzataColumn.ColumnName)
                MyBase.Item(dtBIL_088.TassoUtilizzataColumn) = oObject
            End Set
        End Property

        ''' <summary>
        ''' TassoUtilizzataCon is a separate column from TassoUtilizzata. Updating one leaves the
        ''' other as it was.
        ''' </summary>
        Public Property TassoUtilizzataCon() As Short
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.TassoUtilizzataConColumn)
                Dim oName As Short = MyBase.GetFieldShort(oObject, dtBIL_088.TassoUtilizzataConColumn.ColumnName)
                MyBase.Item(dtBIL_088.TassoUtilizzataConColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As Short)
                Dim oObject As Object = MyBase.Item(dtBIL_088.TassoUtilizzataConColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.TassoUtilizzataConColumn.ColumnName)
                MyBase.Item(dtBIL_088.TassoUtilizzataConColumn) = oObject
            End Set
        End Property

        Public Property GenXBRLConConf() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.GenXBRLConConfColumn)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.GenXBRLConConfColumn.ColumnName)
                MyBase.Item(dtBIL_088.GenXBRLConConfColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.GenXBRLConConfColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.GenXBRLConConfColumn.ColumnName)
                MyBase.Item(dtBIL_088.GenXBRLConConfColumn) = oObject
            End Set
        End Property

        Public Property EscludiBilancio() As Short
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.EscludiBilancioColumn)
                Dim oName As Short = MyBase.GetFieldShort(oObject, dtBIL_088.EscludiBilancioColumn.ColumnName)
                MyBase.Item(dtBIL_088.EscludiBilancioColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As Short)
                Dim oObject As Object = MyBase.Item(dtBIL_088.EscludiBilancioColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.EscludiBilancioColumn.ColumnName)
                MyBase.Item(dtBIL_088.EscludiBilancioColumn) = oObject
            End Set
        End Property

        Public Property FormatoFile() As Short
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.FormatoFileColumn)
                Dim oName As Short = MyBase.GetFieldShort(oObject, dtBIL_088.FormatoFileColumn.ColumnName)
                MyBase.Item(dtBIL_088.FormatoFileColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As Short)
                Dim oObject As Object = MyBase.Item(dtBIL_088.FormatoFileColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.FormatoFileColumn.ColumnName)
                MyBase.Item(dtBIL_088.FormatoFileColumn) = oObject
            End Set
        End Property

        Public Property MailXbrlDoc() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.MailXbrlDocColumn)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.MailXbrlDocColumn.ColumnName)
                MyBase.Item(dtBIL_088.MailXbrlDocColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.MailXbrlDocColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.MailXbrlDocColumn.ColumnName)
                MyBase.Item(dtBIL_088.MailXbrlDocColumn) = oObject
            End Set
        End Property

        Public Property Messaggi() As Short
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.MessaggiColumn)
                Dim oName As Short = MyBase.GetFieldShort(oObject, dtBIL_088.MessaggiColumn.ColumnName)
                MyBase.Item(dtBIL_088.MessaggiColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As Short)
                Dim oObject As Object = MyBase.Item(dtBIL_088.MessaggiColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.MessaggiColumn.ColumnName)
                MyBase.Item(dtBIL_088.MessaggiColumn) = oObject
            End Set
        End Property

        Public Property StartUp() As String
            Get
                Dim oObject As Object = MyBase.Item(dtBIL_088.StartUpColumn)
                Dim oName As String = MyBase.GetFieldString(oObject, dtBIL_088.StartUpColumn.ColumnName)
                MyBase.Item(dtBIL_088.StartUpColumn) = oObject
                Return oName
            End Get
            Set(ByVal Value As String)
                Dim oObject As Object = MyBase.Item(dtBIL_088.StartUpColumn)
                MyBase.SetField(oObject, Value, dtBIL_088.StartUpColumn.ColumnName)
                MyBase.Item(dtBIL_088.StartUpColumn) = oObject
            End Set
        End Property

    End Class

End Class
