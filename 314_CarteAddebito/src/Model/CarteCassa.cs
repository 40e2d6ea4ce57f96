/*
 * Pairs one debit card with one cash document as a read-only row, exposing the card's code and
 * holder, the document's date and number, and its total split into incoming and outgoing columns.
 * Each getter handles a missing Carta or Cassa by returning null or zero, so a half-filled row can
 * still be displayed.
 */
using Libreria;
using System;

namespace CarteAddebito.Model
{
    public class CarteCassa : ZENRELORModel
    {
        public Carteaddebito Carta { get; set; }
        public Cassa Cassa { get; set; }
        /// <summary>
        /// Forwards the card's code, or null when no card is attached; Titolare below follows the
        /// same rule.
        /// </summary>
        public string Codice
        {
            get 
            {
                if (Carta != null)
                    return Carta.Codice;
                else
                    return null;
            }
        }
        public string Titolare
        {
            get 
            {
                if (Carta != null)
                    return Carta.Titolare;
                else
                    return null;
            }
        }

        /// <summary>
        /// Both document fields come back as nullable values, so a row without a Cassa shows empty
        /// cells rather than DateTime.MinValue or 0.
        /// </summary>
        public DateTime? DataDocumento
        {
            get 
            {
                if (Cassa != null)
                    return Cassa.DataDocumento;
                else
                    return null;
            }
        }

        public int? NumeroDocumento
        {
            get 
            {
                if (Cassa != null)
                    return Cassa.NumeroDocumento;
                else
                    return null;
            }
        }

        /// <summary>
        /// Only documents of type "ID" count as income here; any other type, or a missing Cassa,
        /// yields 0. When the type matches, the cast needs TotaleDocumento to hold a value.
        /// </summary>
        public decimal Entrate
        {
            get
            {
                if (Cassa != null && Cassa.TipoDocumento == "ID")
                    return (decimal)Cassa.TotaleDocumento;
                else
                    return (decimal)0;

            }
        }

        /// <summary>
        /// Only type "RD" counts as outgoing, so a document of type "RF" or "FT" shows 0 in both
        /// columns of this row.
        /// </summary>
        public decimal Uscite
        {
            get
            {
                if (Cassa != null && Cassa.TipoDocumento == "RD")
                    return (decimal)Cassa.TotaleDocumento;
                else
                    return (decimal)0;
            }
        }
    }
}
