using Libreria;
using Prenotazioni.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM
    {
        /// <summary>
        /// The guests' charges over the whole stay of the detail.
        /// </summary>
        public void EffettuaEntrataOspiti(Prenotazionidettaglio itemd, int numeroospiti)
        {
            EffettuaEntrataOspiti(itemd, numeroospiti, null, null);
        }

        /// <summary>
        /// The flat charge over the whole stay of the detail.
        /// </summary>
        public void EffettuaForfait(Prenotazionidettaglio itemd, Prenotazioniaddebiti pad)
        {
            EffettuaForfait(itemd, pad, null, null);
        }

        /// <summary>
        /// Works out the current booking's charges (ListaComponentiCalcolo) as a pre-bill: one till
        /// document for each account letter (Addebito), with one line for each service, department
        /// and net value. Its total, less the deposits when swnettoacconti is set, is returned; null
        /// when there is no booking. With swnascosto the pre-bill is only worked out; otherwise the
        /// documents are listed and the chosen one printed.
        /// </summary>
        public decimal? Preconto(bool swnascosto, bool swnettoacconti)
        {
            if (ItemCorrente == null || ItemCorrente.ListaDettaglio == null)
                return null;
            ListaComponentiCalcolo = new ObservableCollection<Prenotazionicomponenti>();
            foreach (Prenotazionidettaglio itemd in ItemCorrente.ListaDettaglio)
            {
                foreach (var camera in itemd.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == itemd.DataArrivo))
                    EffettuaEntrataOspiti(itemd, camera.NumeroOspiti);
                foreach (var tipologia in itemd.ListaTipologie.Where(x => !x.NumeroOspiti.IsNullOrZero() && x.Quantita != 0))
                    for (int i = 0; i < tipologia.Quantita; i++)
                        EffettuaEntrataOspiti(itemd, tipologia.NumeroOspiti.Value / tipologia.Quantita);
                foreach (var pad in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                    EffettuaForfait(itemd, pad);
            }

            ObservableCollection<Cassa> listapreconti = new ObservableCollection<Cassa>();
            foreach (var conto in ListaComponentiCalcolo.SelectMany(x => x.ListaAddebiti).GroupBy(x => x.Addebito ?? string.Empty).OrderBy(x => x.Key))
            {
                Cassa cassa = new Cassa();
                cassa.TipoDocumento = "PC";
                cassa.DataDocumento = DateTime.Today;
                cassa.IdPrenotazioni = ItemCorrente.Id;
                cassa.IdStrutturaRicettiva = ItemCorrente.IdStrutturaRicettiva ?? 0;
                cassa.Addebito = conto.Key;
                cassa.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
                cassa.ListaIncassi = new ObservableCollection<Cassaincassi>();
                cassa.ListaIva = new ObservableCollection<Cassaiva>();
                cassa.ListaAcconti = new ObservableCollection<Cassaacconti>();
                foreach (var riga in conto.GroupBy(x => new { x.IdServizi, x.IdReparto, Netto = x.Valore - x.Sconto }))
                {
                    Addebiti primo = riga.First();
                    decimal quantita = riga.Sum(x => x.Quantita == 0 ? 1 : x.Quantita);
                    cassa.ListaDettaglio.Add(new Cassadettaglio
                    {
                        Descrizione = primo.Servizio != null ? primo.Servizio.Descrizione : string.Empty,
                        IdServizi = primo.IdServizi,
                        IdReparto = primo.IdReparto,
                        CodiceIva = primo.Servizio != null ? primo.Servizio.CodiceIva : null,
                        Quantita = quantita,
                        ValoreUnitario = riga.Key.Netto,
                        Valore = FunzioniNumeriche.Arrotonda(quantita * riga.Key.Netto, 2),
                        NumeroOspiti = (short)riga.Max(x => x.NumeroOspiti)
                    });
                }
                cassa.TotaleComplessivo = cassa.ListaDettaglio.Sum(x => x.Valore ?? 0);
                listapreconti.Add(cassa);
            }

            decimal totale = listapreconti.Sum(x => x.TotaleComplessivo ?? 0);
            decimal acconti = ItemCorrente.ListaAcconti == null ? 0 : ItemCorrente.ListaAcconti.Where(x => x.TipoDocumento != "NC").Sum(x => x.Importo);
            if (listapreconti.Count != 0)
                listapreconti[0].Acconto = acconti;

            if (!swnascosto && listapreconti.Count != 0)
                ScegliPreconto(listapreconti);
            return swnettoacconti ? totale - acconti : totale;
        }

        /// <summary>
        /// Prints the pre-bill, asking which one when the charges go to several accounts.
        /// </summary>
        private void ScegliPreconto(ObservableCollection<Cassa> listapreconti)
        {
            Cassa scelta = listapreconti.Count == 1 ? listapreconti[0] : new WPFPrenotazioniPreconti(this, listapreconti).ShowDialog();
            if (scelta != null)
                StampaPreconto(scelta);
        }
    }
}
