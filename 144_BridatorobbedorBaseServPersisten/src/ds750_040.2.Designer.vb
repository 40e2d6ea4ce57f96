Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_040 As _750_040DataTable
        
        Public Property TotCostiTrasIRAP2() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.TotCostiTrasIRAP2Column), Me.dt750_040.TotCostiTrasIRAP2Column.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.TotCostiTrasIRAP2Column), value, Me.dt750_040.TotCostiTrasIRAP2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotCostiTrasIRAP2(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.TotCostiTrasIRAP2Column), Me.dt750_040.TotCostiTrasIRAP2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotCostiTrasIRAP3() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.TotCostiTrasIRAP3Column), Me.dt750_040.TotCostiTrasIRAP3Column.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.TotCostiTrasIRAP3Column), value, Me.dt750_040.TotCostiTrasIRAP3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotCostiTrasIRAP3(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.TotCostiTrasIRAP3Column), Me.dt750_040.TotCostiTrasIRAP3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DedTrasferteIRAP1() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DedTrasferteIRAP1Column), Me.dt750_040.DedTrasferteIRAP1Column.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.DedTrasferteIRAP1Column), value, Me.dt750_040.DedTrasferteIRAP1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DedTrasferteIRAP1(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DedTrasferteIRAP1Column), Me.dt750_040.DedTrasferteIRAP1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DedTrasferteIRAP2() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DedTrasferteIRAP2Column), Me.dt750_040.DedTrasferteIRAP2Column.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.DedTrasferteIRAP2Column), value, Me.dt750_040.DedTrasferteIRAP2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DedTrasferteIRAP2(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DedTrasferteIRAP2Column), Me.dt750_040.DedTrasferteIRAP2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DedTrasferteIRAP3() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DedTrasferteIRAP3Column), Me.dt750_040.DedTrasferteIRAP3Column.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.DedTrasferteIRAP3Column), value, Me.dt750_040.DedTrasferteIRAP3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DedTrasferteIRAP3(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DedTrasferteIRAP3Column), Me.dt750_040.DedTrasferteIRAP3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CostiServIRAP() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.CostiServIRAPColumn), Me.dt750_040.CostiServIRAPColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.CostiServIRAPColumn), value, Me.dt750_040.CostiServIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CostiServIRAP(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.CostiServIRAPColumn), Me.dt750_040.CostiServIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AmmStruMatIRAP() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.AmmStruMatIRAPColumn), Me.dt750_040.AmmStruMatIRAPColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.AmmStruMatIRAPColumn), value, Me.dt750_040.AmmStruMatIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AmmStruMatIRAP(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.AmmStruMatIRAPColumn), Me.dt750_040.AmmStruMatIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AmmStruImmIRAP() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.AmmStruImmIRAPColumn), Me.dt750_040.AmmStruImmIRAPColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.AmmStruImmIRAPColumn), value, Me.dt750_040.AmmStruImmIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AmmStruImmIRAP(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.AmmStruImmIRAPColumn), Me.dt750_040.AmmStruImmIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CanLocBeniStruIRAP() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.CanLocBeniStruIRAPColumn), Me.dt750_040.CanLocBeniStruIRAPColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.CanLocBeniStruIRAPColumn), value, Me.dt750_040.CanLocBeniStruIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CanLocBeniStruIRAP(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.CanLocBeniStruIRAPColumn), Me.dt750_040.CanLocBeniStruIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DetasSism() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DetasSismColumn), Me.dt750_040.DetasSismColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.DetasSismColumn), value, Me.dt750_040.DetasSismColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DetasSism(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DetasSismColumn), Me.dt750_040.DetasSismColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DetasCOVID() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DetasCOVIDColumn), Me.dt750_040.DetasCOVIDColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.DetasCOVIDColumn), value, Me.dt750_040.DetasCOVIDColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DetasCOVID(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.DetasCOVIDColumn), Me.dt750_040.DetasCOVIDColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property TotCompNegIRAP() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.TotCompNegIRAPColumn), Me.dt750_040.TotCompNegIRAPColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.TotCompNegIRAPColumn), value, Me.dt750_040.TotCompNegIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property TotCompNegIRAP(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.TotCompNegIRAPColumn), Me.dt750_040.TotCompNegIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property QuoValProdAgri() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.QuoValProdAgriColumn), Me.dt750_040.QuoValProdAgriColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.QuoValProdAgriColumn), value, Me.dt750_040.QuoValProdAgriColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property QuoValProdAgri(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.QuoValProdAgriColumn), Me.dt750_040.QuoValProdAgriColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Valoreprod() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.ValoreprodColumn), Me.dt750_040.ValoreprodColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.ValoreprodColumn), value, Me.dt750_040.ValoreprodColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Valoreprod(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.ValoreprodColumn), Me.dt750_040.ValoreprodColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DisattivaRip() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.DisattivaRipColumn), Me.dt750_040.DisattivaRipColumn.ColumnName)
            End Get
            Set
                SetField(Of String)(Me(Me.dt750_040.DisattivaRipColumn), value, Me.dt750_040.DisattivaRipColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagNoRe() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.FlagNoReColumn), Me.dt750_040.FlagNoReColumn.ColumnName)
            End Get
            Set
                SetField(Of String)(Me(Me.dt750_040.FlagNoReColumn), value, Me.dt750_040.FlagNoReColumn.ColumnName)
            End Set
        End Property
        
        Public Property NoPresenta() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.NoPresentaColumn), Me.dt750_040.NoPresentaColumn.ColumnName)
            End Get
            Set
                SetField(Of String)(Me(Me.dt750_040.NoPresentaColumn), value, Me.dt750_040.NoPresentaColumn.ColumnName)
            End Set
        End Property
        
        Public Property SoggAgrDedNoMagg() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.SoggAgrDedNoMaggColumn), Me.dt750_040.SoggAgrDedNoMaggColumn.ColumnName)
            End Get
            Set
                SetField(Of String)(Me(Me.dt750_040.SoggAgrDedNoMaggColumn), value, Me.dt750_040.SoggAgrDedNoMaggColumn.ColumnName)
            End Set
        End Property
        
        Public Property DirittoCam() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.DirittoCamColumn), Me.dt750_040.DirittoCamColumn.ColumnName)
            End Get
            Set
                SetField(Of String)(Me(Me.dt750_040.DirittoCamColumn), value, Me.dt750_040.DirittoCamColumn.ColumnName)
            End Set
        End Property
        
        Public Property IrapPerIres() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.IrapPerIresColumn), Me.dt750_040.IrapPerIresColumn.ColumnName)
            End Get
            Set
                SetField(Of String)(Me(Me.dt750_040.IrapPerIresColumn), value, Me.dt750_040.IrapPerIresColumn.ColumnName)
            End Set
        End Property
        
        Public Property RinnIrapBil() As String
            Get
                Return GetFieldString(Me(Me.dt750_040.RinnIrapBilColumn), Me.dt750_040.RinnIrapBilColumn.ColumnName)
            End Get
            Set
                SetField(Of String)(Me(Me.dt750_040.RinnIrapBilColumn), value, Me.dt750_040.RinnIrapBilColumn.ColumnName)
            End Set
        End Property
        
        Public Property AnnoOpzArt5bis() As Short
            Get
                Return GetFieldShort(Me(Me.dt750_040.AnnoOpzArt5bisColumn), Me.dt750_040.AnnoOpzArt5bisColumn.ColumnName)
            End Get
            Set
                If "0|1|2|3".Contains(value.ToString) = False Then
                    MsgBox($"Il valore {value.ToString} non e' un valore ammesso nel combo associato alla colonna AnnoOpzArt5bis della tabella 750_040")
                Else
                    SetField(Of Short)(Me(Me.dt750_040.AnnoOpzArt5bisColumn), value, Me.dt750_040.AnnoOpzArt5bisColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property RicvprestIRAP() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.RicvprestIRAPColumn), Me.dt750_040.RicvprestIRAPColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.RicvprestIRAPColumn), value, Me.dt750_040.RicvprestIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RicvprestIRAP(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.RicvprestIRAPColumn), Me.dt750_040.RicvprestIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarRimLavIRAP() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.VarRimLavIRAPColumn), Me.dt750_040.VarRimLavIRAPColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.VarRimLavIRAPColumn), value, Me.dt750_040.VarRimLavIRAPColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property VarRimLavIRAP(ByVal bolNegative as Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.VarRimLavIRAPColumn), Me.dt750_040.VarRimLavIRAPColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property VarCorsoLavIRAP() As Long
            Get
                Return GetFieldlong(Me(Me.dt750_040.VarCorsoLavIRAPColumn), Me.dt750_040.VarCorsoLavIRAPColumn.ColumnName)
            End Get
            Set
                SetField(Of Long)(Me(Me.dt750_040.VarCorsoLavIRAPColumn), value, Me.dt750_040.VarCorsoLavIRAPColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
