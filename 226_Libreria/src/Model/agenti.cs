using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella agenti - associa gli agenti alle aziende
    /// Tabelle di collegamento: aziende, clifor 
    /// Tabella correlate: agenticlifor, agentiprovvigini, agentisubagenti 
    /// </summary>
    public class agenti
    {
        /// <summary>
        /// ID Tabella Agenti
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// Riferimento all'azienda di competenza
        /// </summary>
        public short IdAziende { get; set; }
        /// <summary>
        /// Riferimento all'anagrafica clifor nella tabella per recuperare i dati anagrafegici 
        /// </summary>
        public int IdClifor { get; set; }
        /// <summary>
        /// Indica il tipo di agente: effettua calcolo su fatturato, su imponibile o netto per calcolare le provvigioni
        /// </summary>
        public string TipoAgente { get; set; }
        /// <summary>
        /// Indica la modalità di calcolo delle provvigioni: calcolo sulle vendite o sulle provvigioni ricevute dai fornitori
        /// </summary>
        public string CalcoloProvvigioni { get; set; }
        /// <summary>
        /// Indica se il movimento è precedente all'emissione delle accise
        /// </summary>
        public bool? swSenzaAccise { get; set; }
        /// <summary>
        /// Indica a quale raggruppamento articolo è associato
        /// </summary>
        public int? IdRaggruppamentoArticoli { get; set; }
        /// <summary>
        /// raggruppamentoarticoli is not declared nullable, although IdRaggruppamentoArticoli is
        /// optional, so it can still be null at run time.
        /// </summary>
        public virtual aziende aziende { get; set; }
        public virtual clifor clifor { get; set; }
        public virtual raggruppamentoarticoli raggruppamentoarticoli { get; set; }
        public virtual List<agenticlifor>? agenticlifor { get; set; }
        public virtual List<agentisubagenti>? agentisubagenti { get; set; }
        /// <summary>
        /// Second collection over agentisubagenti, for the rows where this agent is the IdSubAgente
        /// side. agentisubagenti holds the rows where it is IdAgente.
        /// </summary>
        public virtual List<agentisubagenti>? agentisubagenti_IdSubAgente { get; set; }
        public virtual List<agentiprovvigioni>? agentiprovvigioni { get; set; }
        public virtual List<movimentimagazzino>? movimentimagazzino { get; set; }
        public virtual List<provvigioni>? provvigioni { get; set; }
        public virtual List<agentibudget>? agentibudget { get; set; }

        /// <summary>
        /// Every child collection is created empty so that a new agent can receive related rows
        /// without null checks.
        /// </summary>
        public agenti()
        {
            this.agenticlifor = new List<agenticlifor>();
            this.agentisubagenti = new List<agentisubagenti>();
            this.agentisubagenti_IdSubAgente = new List<agentisubagenti>();
            this.agentiprovvigioni = new List<agentiprovvigioni>();
            this.movimentimagazzino = new List<movimentimagazzino>();
            this.provvigioni = new List<provvigioni>();
            this.agentibudget = new List<agentibudget>();
        }
    }
}
