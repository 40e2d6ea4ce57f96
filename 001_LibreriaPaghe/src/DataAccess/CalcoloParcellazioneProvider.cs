/*
 * Reads one company's issued invoices in a date and number range into observable model objects,
 * copying each invoice with its detail lines and filling the lines from their article, then sorts
 * them by invoice date and number.
 */
using Libreria;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace LibreriaPaghe.DataAccess
{
    public partial class CalcoloParcellazioneProvider
    {
        /// <summary>
        /// Lists the issued invoices in a date range and a number range, each with bridator detail
        /// lines. Both ranges are inclusive, and the time part of the invoice date is ignored.
        /// </summary>
        public ObservableCollection<Model.Parcella> GetDocumentiFE(int idazienda, DateTime dallaData, DateTime allaData, int dalNumero, int alNumero)
        {
            ObservableCollection<Model.Parcella> ListaParcelle = new ObservableCollection<Model.Parcella>();
            List<parcella> parcelle;
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // Invoices with no date or the minimum date are left out; comparing only .Date
                // lets an invoice timed 18:30 on allaData still pass.
                parcelle = BRIRAFEN.parcella.Where(parcelle => parcelle.IdAzienda == idazienda 
                        && parcelle.DataFattura != null 
                        && parcelle.DataFattura != System.DateTime.MinValue 
                        && ((System.DateTime)parcelle.DataFattura).Date >= dallaData 
                        && ((System.DateTime)parcelle.DataFattura).Date <= allaData
                        && parcelle.NumeroFattura >= dalNumero && parcelle.NumeroFattura <= alNumero).ToList();
                // The detail lines and their articles are read inside the using block, while the
                // context is still open.
                foreach (var item in parcelle)
                {
                    Model.Parcella parc = new Model.Parcella();
                    parc.ListaDettaglio = new ObservableCollection<Model.Movimentiparcellazione>();
                    GestioneDB.CopiaProprieta(item, parc);
                    foreach (var mov in item.movimentiparcellazione)
                    {
                        Model.Movimentiparcellazione moviparc = new Model.Movimentiparcellazione();
                        GestioneDB.CopiaProprieta(mov, moviparc);
                        // An empty line description falls back to the article's, but the VAT code
                        // and service type below always come from the article.
                        if (string.IsNullOrEmpty(moviparc.Descrizione))
                            moviparc.Descrizione = mov.articoli.Descrizione;
                        moviparc.CodiceIva = mov.articoli.CodiceIva;
                        moviparc.TipoServizioParcellazione = mov.articoli.TipoServizioParcellazione;
                        parc.ListaDettaglio.Add(moviparc);
                    }
                    ListaParcelle.Add(parc);
                }
            }
            // The query has no order, so sorting happens here: two invoices on the same date come
            // out by ascending number.
            ObservableCollection<Model.Parcella> items = new ObservableCollection<Model.Parcella>(ListaParcelle.OrderBy(o => o.DataFattura).ThenBy(o => o.NumeroFattura));
            return items;
        }
    }
}
