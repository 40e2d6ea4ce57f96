/*
 * Describes a storage location (deposito) owned by a required company and company activity. It
 * holds HACCP settings, usage flags, a capacity, codes, ten department labels and an optional
 * end-of-use date. It can sit under a parent deposito through IdDeposito and lists its own
 * sub-deposits. It is also the parent of fifteen collections of movements, articles, HACCP
 * readings, cleaning and usage-period rows.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella deposito
    /// </summary>
    public class deposito
    {
        public int Id { get; set; }
        public bool? swHtlIncidenzaColazione { get; set; }
        public bool? swHtlIncidenzaPranzo { get; set; }
        public bool? swHtlIncidenzaCena { get; set; }
        public bool? swDepositoPrincipale { get; set; }
        public bool? swDepositoMateriePrime { get; set; }
        public bool? swDepositoSemilavorati { get; set; }
        public string HaccpProcedura { get; set; }
        public string HaccpScheda { get; set; }
        /// <summary>
        /// Nullable, so a deposit may have no end-of-use date at all.
        /// </summary>
        public DateTime? DataFineUtilizzo { get; set; }
        /// <summary>
        /// Self-reference: IdDeposito goes with deposito_IdDeposito (the parent), and
        /// deposito_IdDepositos lists the deposits that point here. A null key leaves the row with
        /// no parent.
        /// </summary>
        public int? IdDeposito { get; set; }
        /// <summary>
        /// IdAziende is short (at most 32767) and IdAziendeAttivita is int. Both are non-nullable,
        /// so every deposit needs a company and an activity.
        /// </summary>
        public short IdAziende { get; set; }
        public int IdAziendeAttivita { get; set; }
        public decimal? sianCapacita { get; set; }
        public string Descrizione { get; set; }
        public string Codice { get; set; }
        public int? EnowebIdDeposito { get; set; }
        /// <summary>
        /// Ten fixed string slots numbered 01 to 10 instead of a child list. An eleventh label
        /// needs a new property and column.
        /// </summary>
        public string Reparto01 { get; set; }
        public string Reparto02 { get; set; }
        public string Reparto03 { get; set; }
        public string Reparto04 { get; set; }
        public string Reparto05 { get; set; }
        public string Reparto06 { get; set; }
        public string Reparto07 { get; set; }
        public string Reparto08 { get; set; }
        public string Reparto09 { get; set; }
        public string Reparto10 { get; set; }
        public string Sigla { get; set; }
        public string RilevazioneTemperatura { get; set; }
        public bool? LocaleSanificare { get; set; }
        public string ColoreHaccp { get; set; }
        public virtual List<movimentihaccp>? movimentihaccp { get; set; }
        public virtual List<movimentimagazzino>? movimentimagazzino { get; set; }
        /// <summary>
        /// A second list of the same movimentimagazzino type. The _IdDepositoCollegato suffix keeps
        /// this relationship apart from the plain movimentimagazzino list above.
        /// </summary>
        public virtual List<movimentimagazzino>? movimentimagazzino_IdDepositoCollegato { get; set; }
        public virtual List<raccordihotelmovimenti>? raccordihotelmovimenti { get; set; }
        public virtual List<articolideposito>? articolideposito { get; set; }
        public virtual deposito deposito_IdDeposito { get; set; }
        public virtual List<deposito>? deposito_IdDepositos { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual aziendeattivita aziendeattivita { get; set; }
        public virtual List<articoli>? articoli { get; set; }
        public virtual List<reparti>? reparti { get; set; }
        public virtual List<movimentimagazzinoarticoli>? movimentimagazzinoarticoli { get; set; }
        public virtual List<movimentimagazzinoesistenza>? movimentimagazzinoesistenza { get; set; }
        public virtual List<movimentiapp>? movimentiapp { get; set; }
        /// <summary>
        /// Likewise, the _IdDepositoCarico suffix separates this movimentiapp list from the plain
        /// movimentiapp list.
        /// </summary>
        public virtual List<movimentiapp>? movimentiapp_IdDepositoCarico { get; set; }
        public virtual List<depositotemperature>? depositotemperature { get; set; }
        public virtual List<depositopulizie>? depositopulizie { get; set; }
        public virtual List<depositoperiodoutilizzo>? depositoperiodoutilizzo { get; set; }

        /// <summary>
        /// Starts all fifteen collection properties empty, including the self-referencing child
        /// list. The single-valued navigations, such as the parent deposito, stay null until they
        /// are set or loaded.
        /// </summary>
        public deposito()
        {
            this.movimentihaccp = new List<movimentihaccp>();
            this.movimentimagazzino = new List<movimentimagazzino>();
            this.movimentimagazzino_IdDepositoCollegato = new List<movimentimagazzino>();
            this.raccordihotelmovimenti = new List<raccordihotelmovimenti>();
            this.articolideposito = new List<articolideposito>();
            this.deposito_IdDepositos = new List<deposito>();
            this.articoli = new List<articoli>();
            this.reparti = new List<reparti>();
            this.movimentimagazzinoarticoli = new List<movimentimagazzinoarticoli>();
            this.movimentimagazzinoesistenza = new List<movimentimagazzinoesistenza>();
            this.movimentiapp = new List<movimentiapp>();
            this.movimentiapp_IdDepositoCarico = new List<movimentiapp>();
            this.depositotemperature = new List<depositotemperature>();
            this.depositopulizie = new List<depositopulizie>();
            this.depositoperiodoutilizzo = new List<depositoperiodoutilizzo>();
        }
    }
}
