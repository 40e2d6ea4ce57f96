/*
 * A plain data record of one charge row, made only of auto-properties with no logic, validation or
 * change notification. Nullable members may be null; non-nullable ones read as their defaults (0,
 * DateTime.MinValue, false) when not set.
 */
using System;

namespace AcquisizioneFrontOffice.Model
{
    public class Addebiti
    {
        public int Id { get; set; }

        /// <summary>
        /// Both links are nullable and nothing here ties them together, so a row may carry neither,
        /// one or both.
        /// </summary>
        public int? IdPrenotazioniComponenti { get; set; }

        public int? IdPrenotazioniAddebiti { get; set; }

        public int IdServizi { get; set; }

        public int IdReparto { get; set; }

        public DateTime? DataAddebito { get; set; }

        /// <summary>
        /// Unlike the nullable dates around it, DataErogazione always has a value; when never set
        /// it reads as DateTime.MinValue.
        /// </summary>
        public DateTime DataErogazione { get; set; }

        public DateTime? DataOraRegistrazione { get; set; }

        public string Utente { get; set; }

        public string Buono { get; set; }

        /// <summary>
        /// No range or sign checks apply to these amounts, and nothing in this class combines them
        /// into a total.
        /// </summary>
        public decimal Quantita { get; set; }

        public decimal Valore { get; set; }

        public decimal Sconto { get; set; }

        public string IdentificativoMonetica { get; set; }

        public string Addebito { get; set; }

        public int? IdCassa { get; set; }

        public int? IdGestionePuntiAddebito { get; set; }

        public int? Comanda { get; set; }

        /// <summary>
        /// The sw-prefixed flags are bool?, so each has three states: true, false and null.
        /// </summary>
        public bool? swComandaSepara { get; set; }

        public bool? swEscludiProduzione { get; set; }

        /// <summary>
        /// A byte holds 0–255, whereas AddebitiEsporta.Sezionale is an int; copying 256 back into
        /// this byte with an unchecked cast wraps it to 0.
        /// </summary>
        public byte Sezionale { get; set; }

        public int IdRisorsa { get; set; }

        public bool? swMezzePorzioni { get; set; }

        public string Camera { get; set; }

        public byte? ComandaOrdine { get; set; }

        public string DescrizioneVariabile { get; set; }

        public bool? swServizioSepara { get; set; }

        public string GPATipo { get; set; }

        public decimal ScontoEvidenziato { get; set; }

        public DateTime? DataAcquisizione { get; set; }

        public string Pasto { get; set; }

        public int? IdCarteAddebito { get; set; }

        public bool? swComandaSegue { get; set; }

        public int? IdClifor { get; set; }

        public bool? swOmaggio { get; set; }

    }
}
