/*
 * Payment type row with description, an optional TipoCBI, a cash flag, an optional accounting
 * sub-account with its schedecontabili reference and an optional register payment code. The rest
 * of the class lists the rows that use this payment type in anagrafica, clifor,
 * movimentimagazzino, prenotazioni, cassaincassi, movimentiapp and other tables, with one
 * collection per key where a table holds several. The constructor gives each of these fourteen
 * collections an empty list.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    public class tipiincassi
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// TipoCBI is byte?, so it holds 0 through 255 or null.
        /// </summary>
        public byte? TipoCBI { get; set; }
        /// <summary>
        /// Nullable flag: null, true and false are three distinct stored states.
        /// </summary>
        public bool? swCoordinteCedolino { get; set; }
        /// <summary>
        /// SottocontoContabile is int? next to the schedecontabili reference; null stores no
        /// sub-account.
        /// </summary>
        public int? SottocontoContabile { get; set; }
        public bool? swContanti { get; set; }
        /// <summary>
        /// PagamentoRegistratoreCassa is a nullable int code, not a flag.
        /// </summary>
        public int? PagamentoRegistratoreCassa { get; set; }

        public virtual schedecontabili schedecontabili { get; set; }
        public virtual List<anagrafica> anagrafica { get; set; }
        public virtual List<clifor> clifor { get; set; }
        /// <summary>
        /// Four separate collections because movimentimagazzino holds up to four payment-type keys,
        /// each needing bridator own mapping.
        /// </summary>
        public virtual List<movimentimagazzino> movimentimagazzino_IdTipoIncasso01 { get; set; }
        public virtual List<movimentimagazzino> movimentimagazzino_IdTipoIncasso02 { get; set; }
        public virtual List<movimentimagazzino> movimentimagazzino_IdTipoIncasso03 { get; set; }
        public virtual List<movimentimagazzino> movimentimagazzino_IdTipoIncasso04 { get; set; }
        public virtual List<prenotazioni> prenotazioni { get; set; }
        public virtual List<cassaincassi> cassaincassi { get; set; }
        public virtual List<raccordihotelmovimenti> raccordihotelmovimenti { get; set; }
        public virtual List<venditabancomovimenti> venditabancomovimenti { get; set; }
        /// <summary>
        /// Likewise movimentiapp has three payment-type keys, each with bridator own collection.
        /// </summary>
        public virtual List<movimentiapp> movimentiapp_IdTipoIncasso1 { get; set; }
        public virtual List<movimentiapp> movimentiapp_IdTipoIncasso2 { get; set; }
        public virtual List<movimentiapp> movimentiapp_IdTipoIncasso3 { get; set; }
        public virtual List<condominimovimentipagamenti> condominimovimentipagamenti { get; set; }

        /// <summary>
        /// A list property added to this class also needs its own line here, or it stays null on
        /// new instances.
        /// </summary>
        public tipiincassi()
        {
            this.anagrafica = new List<anagrafica>();
            this.clifor = new List<clifor>();
            this.movimentimagazzino_IdTipoIncasso01 = new List<movimentimagazzino>();
            this.movimentimagazzino_IdTipoIncasso02 = new List<movimentimagazzino>();
            this.movimentimagazzino_IdTipoIncasso03 = new List<movimentimagazzino>();
            this.movimentimagazzino_IdTipoIncasso04 = new List<movimentimagazzino>();
            this.prenotazioni = new List<prenotazioni>();
            this.cassaincassi = new List<cassaincassi>();
            this.raccordihotelmovimenti = new List<raccordihotelmovimenti>();
            this.venditabancomovimenti = new List<venditabancomovimenti>();
            this.movimentiapp_IdTipoIncasso1 = new List<movimentiapp>();
            this.movimentiapp_IdTipoIncasso2 = new List<movimentiapp>();
            this.movimentiapp_IdTipoIncasso3 = new List<movimentiapp>();
            this.condominimovimentipagamenti = new List<condominimovimentipagamenti>();
        }
    }
}
