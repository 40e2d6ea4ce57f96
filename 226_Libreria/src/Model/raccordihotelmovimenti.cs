/*
 * Each row is a line under a raccordihotel that ties an articoli and a reparti to a required
 * schedecontabili key. It also holds optional risorse, tipiincassi, gruppimerce, appalto/commessa,
 * cantiere, centricosto, unit, deposit and acquisition-article keys, plus CodiceIva and Tipo
 * strings. The row appears both in raccordihotel.raccordihotelmovimenti and in
 * risorse.raccordihotelmovimenti, so one line can be reached from either parent.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella raccordihotelmovimenti
    /// </summary>
    public class raccordihotelmovimenti
    {
        public int Id { get; set; }
        public int IdRaccordoHotel { get; set; }
        public int IdArticolo { get; set; }
        public int IdReparto { get; set; }
        public int? IdRisorse { get; set; }
        public int? IdTipoIncasso { get; set; }
        public int? IdGruppoMerceologico { get; set; }
        /// <summary>
        /// IdArticolo, IdReparto and IdSottoconto are non-nullable ints, so every row stores a
        /// value for them. Left unset, they hold 0.
        /// </summary>
        public int IdSottoconto { get; set; }
        public int? IdAppaltoCommessa { get; set; }
        public int? IdCantiere { get; set; }
        public int? IdCentroCosto { get; set; }
        public int? IdUMScarico { get; set; }
        public int? IdDepositoScarico { get; set; }
        /// <summary>
        /// Unlike the int keys above, CodiceIva is a string; the codiciiva navigation sits among
        /// the other navigations below.
        /// </summary>
        public string CodiceIva { get; set; }
        public int? IdArticoloAcquisizione { get; set; }
        public string Tipo { get; set; }
        public virtual raccordihotel raccordihotel { get; set; }
        public virtual articoli articoli { get; set; }
        public virtual reparti reparti { get; set; }
        public virtual risorse risorse { get; set; }
        public virtual tipiincassi tipiincassi { get; set; }
        public virtual gruppimerce gruppimerce { get; set; }
        public virtual schedecontabili schedecontabili { get; set; }
        public virtual aziendeappaltocommessa aziendeappaltocommessa { get; set; }
        public virtual aziendecantieri aziendecantieri { get; set; }
        public virtual centricosto centricosto { get; set; }
        public virtual unitamisure unitamisure { get; set; }
        public virtual deposito deposito { get; set; }
        public virtual codiciiva codiciiva { get; set; }
        /// <summary>
        /// Second navigation of type articoli, suffixed with IdArticoloAcquisizione so it stays
        /// apart from the articoli navigation above. Setting one does not change the other.
        /// </summary>
        public virtual articoli articoli_IdArticoloAcquisizione { get; set; }
    }
}
