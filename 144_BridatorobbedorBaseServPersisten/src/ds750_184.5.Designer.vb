Option Strict Off
Option Explicit On

Partial Public Class ds750_184
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_184Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property S64_c2FondiLiq() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S64_c2FondiLiqColumn), Me.dt750_184.S64_c2FondiLiqColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S64_c2FondiLiqColumn), value, Me.dt750_184.S64_c2FondiLiqColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S64_c2FondiLiq(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S64_c2FondiLiqColumn), Me.dt750_184.S64_c2FondiLiqColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S65_c1LavCorso() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S65_c1LavCorsoColumn), Me.dt750_184.S65_c1LavCorsoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S65_c1LavCorsoColumn), value, Me.dt750_184.S65_c1LavCorsoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S65_c1LavCorso(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S65_c1LavCorsoColumn), Me.dt750_184.S65_c1LavCorsoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S65_c2LavCorso() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S65_c2LavCorsoColumn), Me.dt750_184.S65_c2LavCorsoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S65_c2LavCorsoColumn), value, Me.dt750_184.S65_c2LavCorsoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S65_c2LavCorso(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S65_c2LavCorsoColumn), Me.dt750_184.S65_c2LavCorsoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S66_c1CapSociale() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S66_c1CapSocialeColumn), Me.dt750_184.S66_c1CapSocialeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S66_c1CapSocialeColumn), value, Me.dt750_184.S66_c1CapSocialeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S66_c1CapSociale(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S66_c1CapSocialeColumn), Me.dt750_184.S66_c1CapSocialeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S66_c2CapSociale() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S66_c2CapSocialeColumn), Me.dt750_184.S66_c2CapSocialeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S66_c2CapSocialeColumn), value, Me.dt750_184.S66_c2CapSocialeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S66_c2CapSociale(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S66_c2CapSocialeColumn), Me.dt750_184.S66_c2CapSocialeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S66_c3CapSociale() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S66_c3CapSocialeColumn), Me.dt750_184.S66_c3CapSocialeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S66_c3CapSocialeColumn), value, Me.dt750_184.S66_c3CapSocialeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S66_c3CapSociale(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S66_c3CapSocialeColumn), Me.dt750_184.S66_c3CapSocialeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S66_c4CapSociale() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S66_c4CapSocialeColumn), Me.dt750_184.S66_c4CapSocialeColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S66_c4CapSocialeColumn), value, Me.dt750_184.S66_c4CapSocialeColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S66_c4CapSociale(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S66_c4CapSocialeColumn), Me.dt750_184.S66_c4CapSocialeColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S67_c1Riserve() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S67_c1RiserveColumn), Me.dt750_184.S67_c1RiserveColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S67_c1RiserveColumn), value, Me.dt750_184.S67_c1RiserveColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S67_c1Riserve(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S67_c1RiserveColumn), Me.dt750_184.S67_c1RiserveColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S67_c2Riserve() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S67_c2RiserveColumn), Me.dt750_184.S67_c2RiserveColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S67_c2RiserveColumn), value, Me.dt750_184.S67_c2RiserveColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S67_c2Riserve(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S67_c2RiserveColumn), Me.dt750_184.S67_c2RiserveColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S68_c1UtiliEsPrec() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S68_c1UtiliEsPrecColumn), Me.dt750_184.S68_c1UtiliEsPrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S68_c1UtiliEsPrecColumn), value, Me.dt750_184.S68_c1UtiliEsPrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S68_c1UtiliEsPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S68_c1UtiliEsPrecColumn), Me.dt750_184.S68_c1UtiliEsPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S68_c2UtiliEsPrec() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S68_c2UtiliEsPrecColumn), Me.dt750_184.S68_c2UtiliEsPrecColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S68_c2UtiliEsPrecColumn), value, Me.dt750_184.S68_c2UtiliEsPrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S68_c2UtiliEsPrec(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S68_c2UtiliEsPrecColumn), Me.dt750_184.S68_c2UtiliEsPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S69_c1UtiliEs() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S69_c1UtiliEsColumn), Me.dt750_184.S69_c1UtiliEsColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S69_c1UtiliEsColumn), value, Me.dt750_184.S69_c1UtiliEsColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S69_c1UtiliEs(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S69_c1UtiliEsColumn), Me.dt750_184.S69_c1UtiliEsColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S69_c2UtiliEs() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S69_c2UtiliEsColumn), Me.dt750_184.S69_c2UtiliEsColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S69_c2UtiliEsColumn), value, Me.dt750_184.S69_c2UtiliEsColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S69_c2UtiliEs(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S69_c2UtiliEsColumn), Me.dt750_184.S69_c2UtiliEsColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S70_c1FinObblig() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S70_c1FinObbligColumn), Me.dt750_184.S70_c1FinObbligColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S70_c1FinObbligColumn), value, Me.dt750_184.S70_c1FinObbligColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S70_c1FinObblig(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S70_c1FinObbligColumn), Me.dt750_184.S70_c1FinObbligColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S70_c2FinObblig() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S70_c2FinObbligColumn), Me.dt750_184.S70_c2FinObbligColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S70_c2FinObbligColumn), value, Me.dt750_184.S70_c2FinObbligColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S70_c2FinObblig(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S70_c2FinObbligColumn), Me.dt750_184.S70_c2FinObbligColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S71_c1Banche() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S71_c1BancheColumn), Me.dt750_184.S71_c1BancheColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S71_c1BancheColumn), value, Me.dt750_184.S71_c1BancheColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S71_c1Banche(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S71_c1BancheColumn), Me.dt750_184.S71_c1BancheColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S71_c2Banche() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S71_c2BancheColumn), Me.dt750_184.S71_c2BancheColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S71_c2BancheColumn), value, Me.dt750_184.S71_c2BancheColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S71_c2Banche(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S71_c2BancheColumn), Me.dt750_184.S71_c2BancheColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S72_c1AltrePass() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S72_c1AltrePassColumn), Me.dt750_184.S72_c1AltrePassColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S72_c1AltrePassColumn), value, Me.dt750_184.S72_c1AltrePassColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S72_c1AltrePass(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S72_c1AltrePassColumn), Me.dt750_184.S72_c1AltrePassColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S72_c2AltrePass() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S72_c2AltrePassColumn), Me.dt750_184.S72_c2AltrePassColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S72_c2AltrePassColumn), value, Me.dt750_184.S72_c2AltrePassColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S72_c2AltrePass(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S72_c2AltrePassColumn), Me.dt750_184.S72_c2AltrePassColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S73_c1ImpDiff() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S73_c1ImpDiffColumn), Me.dt750_184.S73_c1ImpDiffColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S73_c1ImpDiffColumn), value, Me.dt750_184.S73_c1ImpDiffColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S73_c1ImpDiff(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S73_c1ImpDiffColumn), Me.dt750_184.S73_c1ImpDiffColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S73_c2ImpDiff() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S73_c2ImpDiffColumn), Me.dt750_184.S73_c2ImpDiffColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S73_c2ImpDiffColumn), value, Me.dt750_184.S73_c2ImpDiffColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S73_c2ImpDiff(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S73_c2ImpDiffColumn), Me.dt750_184.S73_c2ImpDiffColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S74_c1Fondi() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S74_c1FondiColumn), Me.dt750_184.S74_c1FondiColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S74_c1FondiColumn), value, Me.dt750_184.S74_c1FondiColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class
