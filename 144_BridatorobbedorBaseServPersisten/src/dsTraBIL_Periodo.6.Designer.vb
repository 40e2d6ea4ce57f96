Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Periodo
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_001Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property CognPresCons() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CognPresConsColumn), Me.dtBIL_001.CognPresConsColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CognPresConsColumn), value, Me.dtBIL_001.CognPresConsColumn.ColumnName)
            End Set
        End Property

        Public Property NomePresCons() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NomePresConsColumn), Me.dtBIL_001.NomePresConsColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NomePresConsColumn), value, Me.dtBIL_001.NomePresConsColumn.ColumnName)
            End Set
        End Property

        Public Property CodAnaPresCons() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodAnaPresConsColumn), Me.dtBIL_001.CodAnaPresConsColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodAnaPresConsColumn), value, Me.dtBIL_001.CodAnaPresConsColumn.ColumnName)
            End Set
        End Property

        Public Property RevisoCognome() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.RevisoCognomeColumn), Me.dtBIL_001.RevisoCognomeColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.RevisoCognomeColumn), value, Me.dtBIL_001.RevisoCognomeColumn.ColumnName)
            End Set
        End Property

        Public Property RevisoNome() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.RevisoNomeColumn), Me.dtBIL_001.RevisoNomeColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.RevisoNomeColumn), value, Me.dtBIL_001.RevisoNomeColumn.ColumnName)
            End Set
        End Property

        Public Property CodAnaRev() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodAnaRevColumn), Me.dtBIL_001.CodAnaRevColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodAnaRevColumn), value, Me.dtBIL_001.CodAnaRevColumn.ColumnName)
            End Set
        End Property

        Public Property SegreCognome() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.SegreCognomeColumn), Me.dtBIL_001.SegreCognomeColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.SegreCognomeColumn), value, Me.dtBIL_001.SegreCognomeColumn.ColumnName)
            End Set
        End Property

        Public Property SegreNome() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.SegreNomeColumn), Me.dtBIL_001.SegreNomeColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.SegreNomeColumn), value, Me.dtBIL_001.SegreNomeColumn.ColumnName)
            End Set
        End Property

        Public Property Modalita() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.ModalitaColumn), Me.dtBIL_001.ModalitaColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtBIL_001.ModalitaColumn), value, Me.dtBIL_001.ModalitaColumn.ColumnName)
            End Set
        End Property

        Public Property CodUfficio() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodUfficioColumn), Me.dtBIL_001.CodUfficioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodUfficioColumn), value, Me.dtBIL_001.CodUfficioColumn.ColumnName)
            End Set
        End Property

        Public Property SubCodUfficio() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.SubCodUfficioColumn), Me.dtBIL_001.SubCodUfficioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.SubCodUfficioColumn), value, Me.dtBIL_001.SubCodUfficioColumn.ColumnName)
            End Set
        End Property

        Public Property DesUfficio() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DesUfficioColumn), Me.dtBIL_001.DesUfficioColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.DesUfficioColumn), value, Me.dtBIL_001.DesUfficioColumn.ColumnName)
            End Set
        End Property

        Public Property CodPro2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodPro2Column), Me.dtBIL_001.CodPro2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodPro2Column), value, Me.dtBIL_001.CodPro2Column.ColumnName)
            End Set
        End Property

        Public Property DesPro2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DesPro2Column), Me.dtBIL_001.DesPro2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.DesPro2Column), value, Me.dtBIL_001.DesPro2Column.ColumnName)
            End Set
        End Property

        Public Property NumRea2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NumRea2Column), Me.dtBIL_001.NumRea2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NumRea2Column), value, Me.dtBIL_001.NumRea2Column.ColumnName)
            End Set
        End Property

        Public Property Autorizzazione() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.AutorizzazioneColumn), Me.dtBIL_001.AutorizzazioneColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.AutorizzazioneColumn), value, Me.dtBIL_001.AutorizzazioneColumn.ColumnName)
            End Set
        End Property

        Public Property DataSottAll() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DataSottAllColumn), Me.dtBIL_001.DataSottAllColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.DataSottAllColumn), value, Me.dtBIL_001.DataSottAllColumn.ColumnName)
            End Set
        End Property

        Public Property CodComSottAll() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodComSottAllColumn), Me.dtBIL_001.CodComSottAllColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodComSottAllColumn), value, Me.dtBIL_001.CodComSottAllColumn.ColumnName)
            End Set
        End Property

        Public Property ComSottAll() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ComSottAllColumn), Me.dtBIL_001.ComSottAllColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ComSottAllColumn), value, Me.dtBIL_001.ComSottAllColumn.ColumnName)
            End Set
        End Property

        Public Property DataRegVerb() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DataRegVerbColumn), Me.dtBIL_001.DataRegVerbColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.DataRegVerbColumn), value, Me.dtBIL_001.DataRegVerbColumn.ColumnName)
            End Set
        End Property

        Public Property NumRegVerb() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NumRegVerbColumn), Me.dtBIL_001.NumRegVerbColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NumRegVerbColumn), value, Me.dtBIL_001.NumRegVerbColumn.ColumnName)
            End Set
        End Property

        Public Property CodicePratica() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CodicePraticaColumn), Me.dtBIL_001.CodicePraticaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CodicePraticaColumn), value, Me.dtBIL_001.CodicePraticaColumn.ColumnName)
            End Set
        End Property

        Public Property PagineNI() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_001.PagineNIColumn), Me.dtBIL_001.PagineNIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me(Me.dtBIL_001.PagineNIColumn), value, Me.dtBIL_001.PagineNIColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property PagineNI(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_001.PagineNIColumn), Me.dtBIL_001.PagineNIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CognPresDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CognPresDirColumn), Me.dtBIL_001.CognPresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CognPresDirColumn), value, Me.dtBIL_001.CognPresDirColumn.ColumnName)
            End Set
        End Property

        Public Property NomePresDir() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NomePresDirColumn), Me.dtBIL_001.NomePresDirColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NomePresDirColumn), value, Me.dtBIL_001.NomePresDirColumn.ColumnName)
            End Set
        End Property

        Public Property ProfCognome() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ProfCognomeColumn), Me.dtBIL_001.ProfCognomeColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ProfCognomeColumn), value, Me.dtBIL_001.ProfCognomeColumn.ColumnName)
            End Set
        End Property

        Public Property ProfNome() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ProfNomeColumn), Me.dtBIL_001.ProfNomeColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ProfNomeColumn), value, Me.dtBIL_001.ProfNomeColumn.ColumnName)
            End Set
        End Property

        Public Property ProfCF() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ProfCFColumn), Me.dtBIL_001.ProfCFColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ProfCFColumn), value, Me.dtBIL_001.ProfCFColumn.ColumnName)
            End Set
        End Property

        Public Property ProfQualifica() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtBIL_001.ProfQualificaColumn), Me.dtBIL_001.ProfQualificaColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(Me.dtBIL_001.ProfQualificaColumn), value, Me.dtBIL_001.ProfQualificaColumn.ColumnName)
            End Set
        End Property

        Public Property NumeroAlbo() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NumeroAlboColumn), Me.dtBIL_001.NumeroAlboColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NumeroAlboColumn), value, Me.dtBIL_001.NumeroAlboColumn.ColumnName)
            End Set
        End Property

        Public Property SiglaProvincia() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.SiglaProvinciaColumn), Me.dtBIL_001.SiglaProvinciaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.SiglaProvinciaColumn), value, Me.dtBIL_001.SiglaProvinciaColumn.ColumnName)
            End Set
        End Property

        Public Property DesProvincia() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.DesProvinciaColumn), Me.dtBIL_001.DesProvinciaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.DesProvinciaColumn), value, Me.dtBIL_001.DesProvinciaColumn.ColumnName)
            End Set
        End Property

        Public Property CognPresDel() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.CognPresDelColumn), Me.dtBIL_001.CognPresDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.CognPresDelColumn), value, Me.dtBIL_001.CognPresDelColumn.ColumnName)
            End Set
        End Property

        Public Property NomePresDel() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.NomePresDelColumn), Me.dtBIL_001.NomePresDelColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.NomePresDelColumn), value, Me.dtBIL_001.NomePresDelColumn.ColumnName)
            End Set
        End Property

        Public Property ConformitaDesNI() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_001.ConformitaDesNIColumn), Me.dtBIL_001.ConformitaDesNIColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_001.ConformitaDesNIColumn), value, Me.dtBIL_001.ConformitaDesNIColumn.ColumnName)
            End Set
        End Property
    End Class

End Class
