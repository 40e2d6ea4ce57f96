Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_001Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Surname and name come in separate properties for each person. Each setter writes only
        ''' bridator own column, so a full name needs both assignments.
        ''' </summary>
        Public Property CognPresCons() As String
            Get
                ' This is the pattern for every accessor. The cell is addressed through the
                ' DataColumn object, not by name, and the column name is passed to the base helper
                ' as a separate argument.
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CognPresConsColumn), dtBIL_001.CognPresConsColumn.ColumnName)
            End Get
            Set(value As String)
                ' Writes go through the base SetField rather than assigning the cell directly. A
                ' new column added here should keep the same shape, so it gets the same handling
                ' as the others.
                MyBase.SetField(Me(Me.dtBIL_001.CognPresConsColumn), value, dtBIL_001.CognPresConsColumn.ColumnName)
            End Set
        End Property
        Public Property NomePresCons() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.NomePresConsColumn), dtBIL_001.NomePresConsColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.NomePresConsColumn), value, dtBIL_001.NomePresConsColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' CodAnaPresCons is stored apart from the surname and name pair. Changing those does not
        ''' change this code, nor the reverse.
        ''' </summary>
        Public Property CodAnaPresCons() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodAnaPresConsColumn), dtBIL_001.CodAnaPresConsColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodAnaPresConsColumn), value, dtBIL_001.CodAnaPresConsColumn.ColumnName)
            End Set
        End Property
        Public Property RevisoCognome() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.RevisoCognomeColumn), dtBIL_001.RevisoCognomeColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.RevisoCognomeColumn), value, dtBIL_001.RevisoCognomeColumn.ColumnName)
            End Set
        End Property
        Public Property RevisoNome() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.RevisoNomeColumn), dtBIL_001.RevisoNomeColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.RevisoNomeColumn), value, dtBIL_001.RevisoNomeColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' CodAnaRev is independent of RevisoCognome and RevisoNome in the same way.
        ''' </summary>
        Public Property CodAnaRev() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodAnaRevColumn), dtBIL_001.CodAnaRevColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodAnaRevColumn), value, dtBIL_001.CodAnaRevColumn.ColumnName)
            End Set
        End Property
        Public Property SegreCognome() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.SegreCognomeColumn), dtBIL_001.SegreCognomeColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.SegreCognomeColumn), value, dtBIL_001.SegreCognomeColumn.ColumnName)
            End Set
        End Property
        Public Property SegreNome() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.SegreNomeColumn), dtBIL_001.SegreNomeColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.SegreNomeColumn), value, dtBIL_001.SegreNomeColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Modalita is a Short. An Integer above 32767 or below -32768 overflows when converted for
        ''' this setter.
        ''' </summary>
        Public Property Modalita() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_001.ModalitaColumn), dtBIL_001.ModalitaColumn.ColumnName)
            End Get
            Set(value As Short)
                MyBase.SetField(Me(Me.dtBIL_001.ModalitaColumn), value, dtBIL_001.ModalitaColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' CodUfficio, SubCodUfficio and DesUfficio are independent columns. Setting a code never
        ''' refreshes the description, so callers must set the related values together.
        ''' </summary>
        Public Property CodUfficio() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodUfficioColumn), dtBIL_001.CodUfficioColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodUfficioColumn), value, dtBIL_001.CodUfficioColumn.ColumnName)
            End Set
        End Property
        Public Property SubCodUfficio() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.SubCodUfficioColumn), dtBIL_001.SubCodUfficioColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.SubCodUfficioColumn), value, dtBIL_001.SubCodUfficioColumn.ColumnName)
            End Set
        End Property
        Public Property DesUfficio() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DesUfficioColumn), dtBIL_001.DesUfficioColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.DesUfficioColumn), value, dtBIL_001.DesUfficioColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' CodPro2 and DesPro2 are separate columns. Each setter writes only bridator own column.
        ''' </summary>
        Public Property CodPro2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodPro2Column), dtBIL_001.CodPro2Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodPro2Column), value, dtBIL_001.CodPro2Column.ColumnName)
            End Set
        End Property
        Public Property DesPro2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DesPro2Column), dtBIL_001.DesPro2Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.DesPro2Column), value, dtBIL_001.DesPro2Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' NumRea2 is kept as text, so leading zeros and separators survive a round trip.
        ''' </summary>
        Public Property NumRea2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.NumRea2Column), dtBIL_001.NumRea2Column.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.NumRea2Column), value, dtBIL_001.NumRea2Column.ColumnName)
            End Set
        End Property
        Public Property Autorizzazione() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.AutorizzazioneColumn), dtBIL_001.AutorizzazioneColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.AutorizzazioneColumn), value, dtBIL_001.AutorizzazioneColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' DataSottAll holds a date as a String. No parsing or format check happens in this
        ''' accessor, so every writer and reader must agree on the text layout.
        ''' </summary>
        Public Property DataSottAll() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DataSottAllColumn), dtBIL_001.DataSottAllColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.DataSottAllColumn), value, dtBIL_001.DataSottAllColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' CodComSottAll and ComSottAll are separate columns. Changing one leaves the other as it
        ''' was.
        ''' </summary>
        Public Property CodComSottAll() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComSottAllColumn), dtBIL_001.CodComSottAllColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodComSottAllColumn), value, dtBIL_001.CodComSottAllColumn.ColumnName)
            End Set
        End Property
        Public Property ComSottAll() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComSottAllColumn), dtBIL_001.ComSottAllColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ComSottAllColumn), value, dtBIL_001.ComSottAllColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' DataRegVerb is text in the same way as DataSottAll. The row does not compare the two
        ''' values, so their order is not enforced here.
        ''' </summary>
        Public Property DataRegVerb() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DataRegVerbColumn), dtBIL_001.DataRegVerbColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.DataRegVerbColumn), value, dtBIL_001.DataRegVerbColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' NumRegVerb is kept as text, so leading zeros and separators survive.
        ''' </summary>
        Public Property NumRegVerb() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.NumRegVerbColumn), dtBIL_001.NumRegVerbColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.NumRegVerbColumn), value, dtBIL_001.NumRegVerbColumn.ColumnName)
            End Set
        End Property
        Public Property CodicePratica() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodicePraticaColumn), dtBIL_001.CodicePraticaColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodicePraticaColumn), value, dtBIL_001.CodicePraticaColumn.ColumnName)
            End Set
        End Property
        Public Property PagineNI() As Long
            Get
                ' Passes False for the flag, so reading PagineNI always equals reading
                ' PagineNI(False). If that default changes, this line and the overload must be
                ' kept in step.
                Return MyBase.GetFieldlong(Me(Me.dtBIL_001.PagineNIColumn), dtBIL_001.PagineNIColumn.ColumnName, False)
            End Get
            Set(value As Long)
                ' The setter takes no flag, so the flag only shapes how the stored Long is read
                ' back, never how it is stored.
                MyBase.SetField(Me(Me.dtBIL_001.PagineNIColumn), value, dtBIL_001.PagineNIColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Overload of PagineNI that takes a flag. VB allows it beside the parameterless property
        ''' because the parameter lists differ. It is read-only, so every write to the page count
        ''' goes through the parameterless setter.
        ''' </summary>
        Public ReadOnly Property PagineNI(bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtBIL_001.PagineNIColumn), dtBIL_001.PagineNIColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CognPresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CognPresDirColumn), dtBIL_001.CognPresDirColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CognPresDirColumn), value, dtBIL_001.CognPresDirColumn.ColumnName)
            End Set
        End Property
        Public Property NomePresDir() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.NomePresDirColumn), dtBIL_001.NomePresDirColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.NomePresDirColumn), value, dtBIL_001.NomePresDirColumn.ColumnName)
            End Set
        End Property
        Public Property ProfCognome() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ProfCognomeColumn), dtBIL_001.ProfCognomeColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ProfCognomeColumn), value, dtBIL_001.ProfCognomeColumn.ColumnName)
            End Set
        End Property
        Public Property ProfNome() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ProfNomeColumn), dtBIL_001.ProfNomeColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ProfNomeColumn), value, dtBIL_001.ProfNomeColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' ProfCF is stored as plain text, with no length or character check in this accessor.
        ''' </summary>
        Public Property ProfCF() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ProfCFColumn), dtBIL_001.ProfCFColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ProfCFColumn), value, dtBIL_001.ProfCFColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' ProfQualifica is a Short like Modalita, and the accessor does not check bridator range of
        ''' codes.
        ''' </summary>
        Public Property ProfQualifica() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_001.ProfQualificaColumn), dtBIL_001.ProfQualificaColumn.ColumnName)
            End Get
            Set(value As Short)
                MyBase.SetField(Me(Me.dtBIL_001.ProfQualificaColumn), value, dtBIL_001.ProfQualificaColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' NumeroAlbo is text for the same reason.
        ''' </summary>
        Public Property NumeroAlbo() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.NumeroAlboColumn), dtBIL_001.NumeroAlboColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.NumeroAlboColumn), value, dtBIL_001.NumeroAlboColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' SiglaProvincia and DesProvincia are separate columns. Each setter writes only bridator own
        ''' column.
        ''' </summary>
        Public Property SiglaProvincia() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.SiglaProvinciaColumn), dtBIL_001.SiglaProvinciaColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.SiglaProvinciaColumn), value, dtBIL_001.SiglaProvinciaColumn.ColumnName)
            End Set
        End Property
        Public Property DesProvincia() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DesProvinciaColumn), dtBIL_001.DesProvinciaColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.DesProvinciaColumn), value, dtBIL_001.DesProvinciaColumn.ColumnName)
            End Set
        End Property
        Public Property CognPresDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CognPresDelColumn), dtBIL_001.CognPresDelColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CognPresDelColumn), value, dtBIL_001.CognPresDelColumn.ColumnName)
            End Set
        End Property
        Public Property NomePresDel() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.NomePresDelColumn), dtBIL_001.NomePresDelColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.NomePresDelColumn), value, dtBIL_001.NomePresDelColumn.ColumnName)
            End Set
        End Property
        Public Property ConformitaDesNI() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ConformitaDesNIColumn), dtBIL_001.ConformitaDesNIColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ConformitaDesNIColumn), value, dtBIL_001.ConformitaDesNIColumn.ColumnName)
            End Set
        End Property

    End Class

End Class
