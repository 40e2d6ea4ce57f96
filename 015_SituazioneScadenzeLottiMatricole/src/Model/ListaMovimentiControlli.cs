/*
 * A plain row for one document line under check, with the item's management flags and an optional
 * quantity. The movements it carries use the Movimentazionearticoli type from LibreriaMagazzino.
 */
using System;
using System.Collections.ObjectModel;
using LibreriaMagazzino.Model;

namespace SituazioneScadenzeLottiMatricole.Model
{
    /// <summary>
    /// Line to be checked for lot, expiry and serial data, carrying bridator own movements for the
    /// check.
    /// </summary>
    public class ListaMovimentiControlli
    {
        public int Id { get; set; }
        public string DocumentoMagazzino { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string GestioneLotti { get; set; }
        public int Rigo { get; set; }
        public int IdArticolo { get; set; }
        public string Articolo { get; set; }
        public string Produttore { get; set; }
        public string Descrizione { get; set; }
        public bool swLotti { get; set; }
        public string GestioneScadenze { get; set; }
        public string GestioneMatricole { get; set; }
        public decimal? Quantita { get; set; }
        /// <summary>
        /// A plain bool that defaults to false. Nothing in this class sets it, so the code that
        /// runs the check decides when a line is marked.
        /// </summary>
        public bool swErrato { get; set; }

        /// <summary>
        /// Null after construction. It must be assigned before movements are added or enumerated.
        /// </summary>
        public ObservableCollection<Movimentazionearticoli> listamovimenti { get; set; }


        #region Constructors

        public ListaMovimentiControlli()
        {
        }

        #endregion
    }

}
