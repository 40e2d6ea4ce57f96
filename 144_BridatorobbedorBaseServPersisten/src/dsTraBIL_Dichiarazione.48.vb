Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class _BIL_005Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' This is a read-only, parameterized view of the column; there is no settable
        ''' BII5AltreVarTot in this class, so writes must go through the row indexer or another
        ''' member. The bolNegative argument is passed straight to GetFieldlong, and bridator effect is
        ''' decided there, not here.
        ''' </summary>
        Public Overloads ReadOnly Property BII5AltreVarTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BII5AltreVarTotColumn), dtBIL_005.BII5AltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The parameterless getter always passes False, so BIIAltreVarTot() returns the same value
        ''' as BIIAltreVarTot(False). Only this overload is writable, and bridator setter stores Value
        ''' unchanged with no bolNegative handling. Because both overloads share the name, Visual
        ''' Basic requires Overloads on each of them; removing it from one breaks compilation.
        ''' </summary>
        Public Overloads Property BIIAltreVarTot() As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BIIAltreVarTotColumn), dtBIL_005.BIIAltreVarTotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtBIL_005.BIIAltreVarTotColumn), Value, dtBIL_005.BIIAltreVarTotColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload adds no storage of bridator own and reads the same column as the parameterless
        ''' property above. Callers that need the value handled with bolNegative set to True must
        ''' use this form.
        ''' </summary>
        Public Overloads ReadOnly Property BIIAltreVarTot(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_005.BIIAltreVarTotColumn), dtBIL_005.BIIAltreVarTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Flags are exposed as Short and read through GetFieldShort. A value stored in the column
        ''' that does not fit in a Short surfaces here rather than when the row is filled.
        ''' </summary>
        Public Property BIIAltreVarTot_Flag() As Short
            Get
                Return GetFieldShort(Me(dtBIL_005.BIIAltreVarTot_FlagColumn), dtBIL_005.BIIAltreVarTot_FlagColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_005.BIIAltreVarTot_FlagColumn), Value, dtBIL_005.BIIAltreVarTot_FlagColumn.ColumnName)
            End Set
        End Property
        Public Property BAltreVarTot_Flag() As Short
            Get
                Return GetFieldShort(Me(dtBIL_005.BAltreVarTot_FlagColumn), dtBIL_005.BAltreVarTot_FlagColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_005.BAltreVarTot_FlagColumn), Value, dtBIL_005.BAltreVarTot_FlagColumn.ColumnName)
            End Set
        End Property
        Public Property CIIEntro_Flag() As Short
            Get
                Return GetFieldShort(Me(dtBIL_005.CIIEntro_FlagColumn), dtBIL_005.CIIEntro_FlagColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_005.CIIEntro_FlagColumn), Value, dtBIL_005.CIIEntro_FlagColumn.ColumnName)
            End Set
        End Property
        Public Property CIIEntroA_Flag() As Short
            Get
                Return GetFieldShort(Me(dtBIL_005.CIIEntroA_FlagColumn), dtBIL_005.CIIEntroA_FlagColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_005.CIIEntroA_FlagColumn), Value, dtBIL_005.CIIEntroA_FlagColumn.ColumnName)
            End Set
        End Property
        Public Property CIIOltre_Flag() As Short
            Get
                Return GetFieldShort(Me(dtBIL_005.CIIOltre_FlagColumn), dtBIL_005.CIIOltre_FlagColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_005.CIIOltre_FlagColumn), Value, dtBIL_005.CIIOltre_FlagColumn.ColumnName)
            End Set
        End Property
        Public Property CIIOltreA_Flag() As Short
            Get
                Return GetFieldShort(Me(dtBIL_005.CIIOltreA_FlagColumn), dtBIL_005.CIIOltreA_FlagColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_005.CIIOltreA_FlagColumn), Value, dtBIL_005.CIIOltreA_FlagColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Each accessor passes both the column object and that column's own ColumnName. If the
        ''' column is replaced or renamed in the table, both arguments follow it, so no name string
        ''' needs editing here. The same pairing holds for every property below.
        ''' </summary>
        Public Property PrincReda() As String
            Get
                Return GetFieldString(Me(dtBIL_005.PrincRedaColumn), dtBIL_005.PrincRedaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Writes go through SetField rather than assigning the indexer directly, so
                ' whatever the base row applies on every field write also applies here. A direct
                ' Me(column) = Value would skip it.
                SetField(Me(dtBIL_005.PrincRedaColumn), Value, dtBIL_005.PrincRedaColumn.ColumnName)
            End Set
        End Property
        Public Property CasiEcc() As String
            Get
                Return GetFieldString(Me(dtBIL_005.CasiEccColumn), dtBIL_005.CasiEccColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.CasiEccColumn), Value, dtBIL_005.CasiEccColumn.ColumnName)
            End Set
        End Property
        Public Property CambioPrincipi() As String
            Get
                Return GetFieldString(Me(dtBIL_005.CambioPrincipiColumn), dtBIL_005.CambioPrincipiColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.CambioPrincipiColumn), Value, dtBIL_005.CambioPrincipiColumn.ColumnName)
            End Set
        End Property
        Public Property CorrezioneErrori() As String
            Get
                Return GetFieldString(Me(dtBIL_005.CorrezioneErroriColumn), dtBIL_005.CorrezioneErroriColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.CorrezioneErroriColumn), Value, dtBIL_005.CorrezioneErroriColumn.ColumnName)
            End Set
        End Property
        Public Property ProbCompara() As String
            Get
                Return GetFieldString(Me(dtBIL_005.ProbComparaColumn), dtBIL_005.ProbComparaColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.ProbComparaColumn), Value, dtBIL_005.ProbComparaColumn.ColumnName)
            End Set
        End Property
        Public Property CriValApplicati() As String
            Get
                Return GetFieldString(Me(dtBIL_005.CriValApplicatiColumn), dtBIL_005.CriValApplicatiColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.CriValApplicatiColumn), Value, dtBIL_005.CriValApplicatiColumn.ColumnName)
            End Set
        End Property
        Public Property AltreInfo() As String
            Get
                Return GetFieldString(Me(dtBIL_005.AltreInfoColumn), dtBIL_005.AltreInfoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.AltreInfoColumn), Value, dtBIL_005.AltreInfoColumn.ColumnName)
            End Set
        End Property
        Public Property IncludiOpLoc() As String
            Get
                Return GetFieldString(Me(dtBIL_005.IncludiOpLocColumn), dtBIL_005.IncludiOpLocColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.IncludiOpLocColumn), Value, dtBIL_005.IncludiOpLocColumn.ColumnName)
            End Set
        End Property
        Public Property CII_Flag() As Short
            Get
                Return GetFieldShort(Me(dtBIL_005.CII_FlagColumn), dtBIL_005.CII_FlagColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_005.CII_FlagColumn), Value, dtBIL_005.CII_FlagColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Sys_NumArc is stored as a String, while Sys_Identity and Sys_NumDic are read through
        ''' GetFieldInt as Integer. Code that combines these identifiers has to convert explicitly.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return GetFieldString(Me(dtBIL_005.Sys_NumArcColumn), dtBIL_005.Sys_NumArcColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.Sys_NumArcColumn), Value, dtBIL_005.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_Identity() As Integer
            Get
                Return GetFieldInt(Me(dtBIL_005.Sys_IdentityColumn), dtBIL_005.Sys_IdentityColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                SetField(Me(dtBIL_005.Sys_IdentityColumn), Value, dtBIL_005.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        Public Property Sys_NumDic() As Integer
            Get
                Return GetFieldInt(Me(dtBIL_005.Sys_NumDicColumn), dtBIL_005.Sys_NumDicColumn.ColumnName)
            End Get
            Set(ByVal Value As Integer)
                SetField(Me(dtBIL_005.Sys_NumDicColumn), Value, dtBIL_005.Sys_NumDicColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The EditCampi and Provenienza properties come in matching sets: B, BI, BII, BIII134,
        ''' OneriFin, BIII2 and CII. When a section is added or removed, both sets need the same
        ''' change to keep them aligned.
        ''' </summary>
        Public Property EditCampiB() As String
            Get
                Return GetFieldString(Me(dtBIL_005.EditCampiBColumn), dtBIL_005.EditCampiBColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.EditCampiBColumn), Value, dtBIL_005.EditCampiBColumn.ColumnName)
            End Set
        End Property
        Public Property EditCampiBI() As String
            Get
                Return GetFieldString(Me(dtBIL_005.EditCampiBIColumn), dtBIL_005.EditCampiBIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.EditCampiBIColumn), Value, dtBIL_005.EditCampiBIColumn.ColumnName)
            End Set
        End Property
        Public Property EditCampiBII() As String
            Get
                Return GetFieldString(Me(dtBIL_005.EditCampiBIIColumn), dtBIL_005.EditCampiBIIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.EditCampiBIIColumn), Value, dtBIL_005.EditCampiBIIColumn.ColumnName)
            End Set
        End Property
        Public Property EditCampiBIII134() As String
            Get
                Return GetFieldString(Me(dtBIL_005.EditCampiBIII134Column), dtBIL_005.EditCampiBIII134Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.EditCampiBIII134Column), Value, dtBIL_005.EditCampiBIII134Column.ColumnName)
            End Set
        End Property
        Public Property EditCampiOneriFin() As String
            Get
                Return GetFieldString(Me(dtBIL_005.EditCampiOneriFinColumn), dtBIL_005.EditCampiOneriFinColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.EditCampiOneriFinColumn), Value, dtBIL_005.EditCampiOneriFinColumn.ColumnName)
            End Set
        End Property
        Public Property EditCampiBIII2() As String
            Get
                Return GetFieldString(Me(dtBIL_005.EditCampiBIII2Column), dtBIL_005.EditCampiBIII2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.EditCampiBIII2Column), Value, dtBIL_005.EditCampiBIII2Column.ColumnName)
            End Set
        End Property
        Public Property EditCampiCII() As String
            Get
                Return GetFieldString(Me(dtBIL_005.EditCampiCIIColumn), dtBIL_005.EditCampiCIIColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.EditCampiCIIColumn), Value, dtBIL_005.EditCampiCIIColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Provenienza values are Short, like the flags. They use the same GetFieldShort path, so
        ''' they behave the same way on a null or out-of-range column value.
        ''' </summary>
        Public Property ProvenienzaB() As Short
            Get
                Return GetFieldShort(Me(dtBIL_005.ProvenienzaBColumn), dtBIL_005.ProvenienzaBColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_005.ProvenienzaBColumn), Value, dtBIL_005.ProvenienzaBColumn.ColumnName)
            End Set
        End Property

        Public Property ProvenienzaBI() As Short
            Get
                Return GetFieldShort(Me(dtBIL_005.ProvenienzaBIColumn), dtBIL_005.ProvenienzaBIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_005.ProvenienzaBIColumn), Value, dtBIL_005.ProvenienzaBIColumn.ColumnName)
            End Set
        End Property

        Public Property ProvenienzaBII() As Short
            Get
                Return GetFieldShort(Me(dtBIL_005.ProvenienzaBIIColumn), dtBIL_005.ProvenienzaBIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_005.ProvenienzaBIIColumn), Value, dtBIL_005.ProvenienzaBIIColumn.ColumnName)
            End Set
        End Property

        Public Property ProvenienzaBIII134() As Short
            Get
                Return GetFieldShort(Me(dtBIL_005.ProvenienzaBIII134Column), dtBIL_005.ProvenienzaBIII134Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_005.ProvenienzaBIII134Column), Value, dtBIL_005.ProvenienzaBIII134Column.ColumnName)
            End Set
        End Property

        Public Property ProvenienzaOneriFin() As Short
            Get
                Return GetFieldShort(Me(dtBIL_005.ProvenienzaOneriFinColumn), dtBIL_005.ProvenienzaOneriFinColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_005.ProvenienzaOneriFinColumn), Value, dtBIL_005.ProvenienzaOneriFinColumn.ColumnName)
            End Set
        End Property

        Public Property ProvenienzaBIII2() As Short
            Get
                Return GetFieldShort(Me(dtBIL_005.ProvenienzaBIII2Column), dtBIL_005.ProvenienzaBIII2Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_005.ProvenienzaBIII2Column), Value, dtBIL_005.ProvenienzaBIII2Column.ColumnName)
            End Set
        End Property

        Public Property ProvenienzaCII() As Short
            Get
                Return GetFieldShort(Me(dtBIL_005.ProvenienzaCIIColumn), dtBIL_005.ProvenienzaCIIColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtBIL_005.ProvenienzaCIIColumn), Value, dtBIL_005.ProvenienzaCIIColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Blocca136 is a String, not a Short flag. Code that tests it must compare text, because
        ''' the numeric flag getters above do not apply to it.
        ''' </summary>
        Public Property Blocca136() As String
            Get
                Return GetFieldString(Me(dtBIL_005.Blocca136Column), dtBIL_005.Blocca136Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(dtBIL_005.Blocca136Column), Value, dtBIL_005.Blocca136Column.ColumnName)
            End Set
        End Property
    End Class

End Class
