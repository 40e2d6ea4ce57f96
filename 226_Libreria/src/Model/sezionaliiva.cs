/*
 * One IVA section, named by RegistroIVA together with the int Sezionale, with nullable switches
 * and optional links to two causalicontabili rows and three analytic records. Each nullable key
 * pairs by name with one navigation property.
 */
using System;

namespace Libreria.Model
{
    public class sezionaliiva
    {
        public int Id { get; set; }
        public string RegistroIVA { get; set; }
        public int Sezionale { get; set; }
        /// <summary>
        /// Every sw flag is a nullable bool, so reading code sees three states and must decide how
        /// null is treated.
        /// </summary>
        public Nullable<bool> swIntraAcquisti { get; set; }
        public Nullable<bool> swIntraVendite { get; set; }
        public Nullable<bool> swAgricolturaVendite { get; set; }
        public Nullable<bool> swAgricolturaConfSoci { get; set; }
        public Nullable<bool> swAgricolturaConfTerzi { get; set; }
        public Nullable<bool> swIvaPerCassa { get; set; }
        public Nullable<bool> swSospensioneImposta { get; set; }
        public Nullable<bool> swBeniUsati { get; set; }
        public Nullable<bool> swNumerazioneProtocollo { get; set; }
        public string TipoSezionaleCorrispettivi { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// Both causale keys point into causalicontabili, so the two navigation properties for them
        /// are told apart only by their name suffix.
        /// </summary>
        public Nullable<int> IdCausaleCorrispettivi { get; set; }
        public Nullable<int> IdCausaleIncassoCorrispettivi { get; set; }
        public Nullable<bool> swContabilizzazioneGiornoCorrispettivi { get; set; }
        /// <summary>
        /// Optional analytic links; each null key leaves bridator navigation empty.
        /// </summary>
        public Nullable<int> IdCentroCosto { get; set; }
        public Nullable<int> IdAppaltoCommessa { get; set; }
        public Nullable<int> IdCantiere { get; set; }
        /// <summary>
        /// IvaCassaTipoSezionale is a free string, and nothing here ties its value to
        /// swIvaPerCassa.
        /// </summary>
        public string IvaCassaTipoSezionale { get; set; }

        public virtual causalicontabili causalicontabili_IdCausaleCorrispettivi { get; set; }
        public virtual causalicontabili causalicontabili_IdCausaleIncassoCorrispettivi { get; set; }
        public virtual centricosto centricosto { get; set; }
        public virtual aziendeappaltocommessa aziendeappaltocommessa { get; set; }
        public virtual aziendecantieri aziendecantieri { get; set; }
    }
}
