Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_301Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        '''<summary>
        '''Types of property CognPresCons in the _BIL_301 table
        '''</summary>
        Public Property CognPresCons() As String
            Get
                ' Me(column) reads the current version of the row, so on a deleted row it throws
                ' before GetFieldString runs. A database null arrives as DBNull.Value, not
                ' Nothing. Turning that into a String, including what an empty field returns, is
                ' left to the shared base.
                Return GetFieldString(Me(Me.dtBIL_301.CognPresConsColumn), Me.dtBIL_301.CognPresConsColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' The indexer value is handed to SetField as bridator first argument. If SetField takes
                ' that argument ByRef, Visual Basic writes the result back through Me(column)
                ' after the call returns. That is how the column changes without an assignment
                ' appearing here. Every setter in this class follows the same pattern.
                SetField(Me(Me.dtBIL_301.CognPresConsColumn), Value, Me.dtBIL_301.CognPresConsColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property NomePresCons in the _BIL_301 table
        '''</summary>
        Public Property NomePresCons() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.NomePresConsColumn), Me.dtBIL_301.NomePresConsColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.NomePresConsColumn), Value, Me.dtBIL_301.NomePresConsColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property CodAnaPresCons in the _BIL_301 table
        '''</summary>
        Public Property CodAnaPresCons() As String
            Get
                ' CodAnaPresCons is stored on bridator own. Setting CognPresCons or NomePresCons
                ' neither fills nor clears it.
                Return GetFieldString(Me(Me.dtBIL_301.CodAnaPresConsColumn), Me.dtBIL_301.CodAnaPresConsColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.CodAnaPresConsColumn), Value, Me.dtBIL_301.CodAnaPresConsColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property RevisoCognome in the _BIL_301 table
        '''</summary>
        Public Property RevisoCognome() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.RevisoCognomeColumn), Me.dtBIL_301.RevisoCognomeColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.RevisoCognomeColumn), Value, Me.dtBIL_301.RevisoCognomeColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property RevisoNome in the _BIL_301 table
        '''</summary>
        Public Property RevisoNome() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.RevisoNomeColumn), Me.dtBIL_301.RevisoNomeColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.RevisoNomeColumn), Value, Me.dtBIL_301.RevisoNomeColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property CodAnaRev in the _BIL_301 table
        '''</summary>
        Public Property CodAnaRev() As String
            Get
                ' CodAnaRev is independent of RevisoCognome and RevisoNome. Each setter writes
                ' only bridator own column.
                Return GetFieldString(Me(Me.dtBIL_301.CodAnaRevColumn), Me.dtBIL_301.CodAnaRevColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.CodAnaRevColumn), Value, Me.dtBIL_301.CodAnaRevColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property SegreCognome in the _BIL_301 table
        '''</summary>
        Public Property SegreCognome() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.SegreCognomeColumn), Me.dtBIL_301.SegreCognomeColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.SegreCognomeColumn), Value, Me.dtBIL_301.SegreCognomeColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property SegreNome in the _BIL_301 table
        '''</summary>
        Public Property SegreNome() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.SegreNomeColumn), Me.dtBIL_301.SegreNomeColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.SegreNomeColumn), Value, Me.dtBIL_301.SegreNomeColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property Modalita in the _BIL_301 table
        '''</summary>
        Public Property Modalita() As Short
            Get
                ' Typed as Short, so values outside -32768 to 32767 cannot be assigned through
                ' this property. Reads go through GetFieldShort rather than GetFieldString.
                Return GetFieldShort(Me(Me.dtBIL_301.ModalitaColumn), Me.dtBIL_301.ModalitaColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(Me.dtBIL_301.ModalitaColumn), Value, Me.dtBIL_301.ModalitaColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property CodUfficio in the _BIL_301 table
        '''</summary>
        Public Property CodUfficio() As String
            Get
                ' CodUfficio, SubCodUfficio and DesUfficio are separate columns. Setting one never
                ' updates the others, so callers must keep code and description consistent.
                Return GetFieldString(Me(Me.dtBIL_301.CodUfficioColumn), Me.dtBIL_301.CodUfficioColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.CodUfficioColumn), Value, Me.dtBIL_301.CodUfficioColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property SubCodUfficio in the _BIL_301 table
        '''</summary>
        Public Property SubCodUfficio() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.SubCodUfficioColumn), Me.dtBIL_301.SubCodUfficioColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.SubCodUfficioColumn), Value, Me.dtBIL_301.SubCodUfficioColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property DesUfficio in the _BIL_301 table
        '''</summary>
        Public Property DesUfficio() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.DesUfficioColumn), Me.dtBIL_301.DesUfficioColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.DesUfficioColumn), Value, Me.dtBIL_301.DesUfficioColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property CodPro2 in the _BIL_301 table
        '''</summary>
        Public Property CodPro2() As String
            Get
                ' CodPro2 and DesPro2 are likewise independent columns. Changing the code leaves
                ' the old description in place.
                Return GetFieldString(Me(Me.dtBIL_301.CodPro2Column), Me.dtBIL_301.CodPro2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.CodPro2Column), Value, Me.dtBIL_301.CodPro2Column.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property DesPro2 in the _BIL_301 table
        '''</summary>
        Public Property DesPro2() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.DesPro2Column), Me.dtBIL_301.DesPro2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.DesPro2Column), Value, Me.dtBIL_301.DesPro2Column.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property NumRea2 in the _BIL_301 table
        '''</summary>
        Public Property NumRea2() As String
            Get
                ' The register number is a String here, and no numeric parsing happens in this
                ' accessor. As far as this property is concerned, "00123" and "123" are different
                ' values.
                Return GetFieldString(Me(Me.dtBIL_301.NumRea2Column), Me.dtBIL_301.NumRea2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.NumRea2Column), Value, Me.dtBIL_301.NumRea2Column.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property Autorizzazione in the _BIL_301 table
        '''</summary>
        Public Property Autorizzazione() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.AutorizzazioneColumn), Me.dtBIL_301.AutorizzazioneColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.AutorizzazioneColumn), Value, Me.dtBIL_301.AutorizzazioneColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property DataSottAll in the _BIL_301 table
        '''</summary>
        Public Property DataSottAll() As String
            Get
                ' The date is kept as a String, so no date parsing or validation happens in this
                ' accessor. The text format is whatever the caller writes. Comparing two such
                ' values compares text, not dates; for example "10" sorts before "9".
                Return GetFieldString(Me(Me.dtBIL_301.DataSottAllColumn), Me.dtBIL_301.DataSottAllColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.DataSottAllColumn), Value, Me.dtBIL_301.DataSottAllColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property CodComSottAll in the _BIL_301 table
        '''</summary>
        Public Property CodComSottAll() As String
            Get
                ' CodComSottAll and ComSottAll are separate columns, and these accessors do not
                ' keep them in step.
                Return GetFieldString(Me(Me.dtBIL_301.CodComSottAllColumn), Me.dtBIL_301.CodComSottAllColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.CodComSottAllColumn), Value, Me.dtBIL_301.CodComSottAllColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property ComSottAll in the _BIL_301 table
        '''</summary>
        Public Property ComSottAll() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.ComSottAllColumn), Me.dtBIL_301.ComSottAllColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.ComSottAllColumn), Value, Me.dtBIL_301.ComSottAllColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property DataRegVerb in the _BIL_301 table
        '''</summary>
        Public Property DataRegVerb() As String
            Get
                ' Like DataSottAll, this date is stored as a String with no date conversion in
                ' this row class.
                Return GetFieldString(Me(Me.dtBIL_301.DataRegVerbColumn), Me.dtBIL_301.DataRegVerbColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.DataRegVerbColumn), Value, Me.dtBIL_301.DataRegVerbColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property NumRegVerb in the _BIL_301 table
        '''</summary>
        Public Property NumRegVerb() As String
            Get
                ' Same as NumRea2: kept as text with no numeric parsing here.
                Return GetFieldString(Me(Me.dtBIL_301.NumRegVerbColumn), Me.dtBIL_301.NumRegVerbColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.NumRegVerbColumn), Value, Me.dtBIL_301.NumRegVerbColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property CodicePratica in the _BIL_301 table
        '''</summary>
        Public Property CodicePratica() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.CodicePraticaColumn), Me.dtBIL_301.CodicePraticaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.CodicePraticaColumn), Value, Me.dtBIL_301.CodicePraticaColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property PagineNI in the _BIL_301 table
        '''</summary>
        Public Property PagineNI() As Long
            Get
                ' The plain property always passes False as the last argument, so it reads the
                ' same value as PagineNI(False). Only the indexed overload below lets a caller
                ' pass True.
                Return GetFieldlong(Me(Me.dtBIL_301.PagineNIColumn), Me.dtBIL_301.PagineNIColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' The setter accepts any Long, negative values included. The bolNegative flag
                ' exists only on the read side.
                SetField(Me(Me.dtBIL_301.PagineNIColumn), Value, Me.dtBIL_301.PagineNIColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This read-only overload forwards bolNegative to GetFieldlong and reads the same column
        ''' as the plain property. Writing still goes through the plain property's setter, which
        ''' takes no flag.
        ''' </summary>
        Public ReadOnly Property PagineNI(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_301.PagineNIColumn), Me.dtBIL_301.PagineNIColumn.ColumnName, bolNegative)
            End Get
        End Property

        '''<summary>
        '''Types of property CognPresDir in the _BIL_301 table
        '''</summary>
        Public Property CognPresDir() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.CognPresDirColumn), Me.dtBIL_301.CognPresDirColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.CognPresDirColumn), Value, Me.dtBIL_301.CognPresDirColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property NomePresDir in the _BIL_301 table
        '''</summary>
        Public Property NomePresDir() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.NomePresDirColumn), Me.dtBIL_301.NomePresDirColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.NomePresDirColumn), Value, Me.dtBIL_301.NomePresDirColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property ProfCognome in the _BIL_301 table
        '''</summary>
        Public Property ProfCognome() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.ProfCognomeColumn), Me.dtBIL_301.ProfCognomeColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.ProfCognomeColumn), Value, Me.dtBIL_301.ProfCognomeColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property ProfNome in the _BIL_301 table
        '''</summary>
        Public Property ProfNome() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.ProfNomeColumn), Me.dtBIL_301.ProfNomeColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.ProfNomeColumn), Value, Me.dtBIL_301.ProfNomeColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property ProfCF in the _BIL_301 table
        '''</summary>
        Public Property ProfCF() As String
            Get
                ' ProfCF is a plain String with no format check in this accessor. Any text the
                ' caller sets is passed to SetField as it is.
                Return GetFieldString(Me(Me.dtBIL_301.ProfCFColumn), Me.dtBIL_301.ProfCFColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.ProfCFColumn), Value, Me.dtBIL_301.ProfCFColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property ProfQualifica in the _BIL_301 table
        '''</summary>
        Public Property ProfQualifica() As Short
            Get
                ' Same Short range as Modalita, and it is read through GetFieldShort as well.
                Return GetFieldShort(Me(Me.dtBIL_301.ProfQualificaColumn), Me.dtBIL_301.ProfQualificaColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(Me.dtBIL_301.ProfQualificaColumn), Value, Me.dtBIL_301.ProfQualificaColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property NumeroAlbo in the _BIL_301 table
        '''</summary>
        Public Property NumeroAlbo() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.NumeroAlboColumn), Me.dtBIL_301.NumeroAlboColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.NumeroAlboColumn), Value, Me.dtBIL_301.NumeroAlboColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property SiglaProvincia in the _BIL_301 table
        '''</summary>
        Public Property SiglaProvincia() As String
            Get
                ' SiglaProvincia and DesProvincia are written separately. This setter never
                ' touches DesProvincia.
                Return GetFieldString(Me(Me.dtBIL_301.SiglaProvinciaColumn), Me.dtBIL_301.SiglaProvinciaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.SiglaProvinciaColumn), Value, Me.dtBIL_301.SiglaProvinciaColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property DesProvincia in the _BIL_301 table
        '''</summary>
        Public Property DesProvincia() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.DesProvinciaColumn), Me.dtBIL_301.DesProvinciaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.DesProvinciaColumn), Value, Me.dtBIL_301.DesProvinciaColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property CognPresDel in the _BIL_301 table
        '''</summary>
        Public Property CognPresDel() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.CognPresDelColumn), Me.dtBIL_301.CognPresDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.CognPresDelColumn), Value, Me.dtBIL_301.CognPresDelColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property NomePresDel in the _BIL_301 table
        '''</summary>
        Public Property NomePresDel() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.NomePresDelColumn), Me.dtBIL_301.NomePresDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.NomePresDelColumn), Value, Me.dtBIL_301.NomePresDelColumn.ColumnName)
            End Set
        End Property
        '''<summary>
        '''Types of property ConformitaDesNI in the _BIL_301 table
        '''</summary>
        Public Property ConformitaDesNI() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_301.ConformitaDesNIColumn), Me.dtBIL_301.ConformitaDesNIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_301.ConformitaDesNIColumn), Value, Me.dtBIL_301.ConformitaDesNIColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
