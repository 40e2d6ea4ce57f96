using Libreria;
using Libreria.DataContext;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using StampaPrimaNota.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace StampaPrimaNota.DataAccess
{
    public class StampaPrimaNotaProvider
    {
        /// <summary>
        /// The accounting activities of the company (a null flag counts as accounting), each with
        /// its fiscal years.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita(int idazienda)
        {
            ObservableCollection<Aziendeattivita> listaentity = new ObservableCollection<Aziendeattivita>();
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            foreach (var x in DNROCc.aziendeattivita.Where(t => t.IdAziende == idazienda && t.swAttivitaNoContabile != true).ToList())
            {
                Aziendeattivita nuovaentity = new Aziendeattivita { Id = x.Id, Descrizione = x.Descrizione };
                foreach (var y in DNROCc.aziendeattivitadatiannuali.Where(t => t.IdAttivita == x.Id).ToList())
                    nuovaentity.ListaEsercizi.Add(new Aziendeattivitadatiannuali { Id = y.Id, IdAttivita = y.IdAttivita, Anno = y.Anno });
                listaentity.Add(nuovaentity);
            }
            return listaentity;
        }

        /// <summary>
        /// The contracts of the company; index 0 is an empty one, the blank choice.
        /// </summary>
        public ObservableCollection<Aziendeappaltocommessa> CaricaCommesse(int idazienda)
        {
            ObservableCollection<Aziendeappaltocommessa> listaentity = new ObservableCollection<Aziendeappaltocommessa> { new Aziendeappaltocommessa() };
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            foreach (var x in DNROCc.aziendeappaltocommessa.Where(c => c.aziendeappalto.IdAzienda == idazienda).ToList())
                listaentity.Add(new Aziendeappaltocommessa { Id = x.Id, Descrizione = x.Descrizione, Cantiere = x.Cantiere });
            return listaentity;
        }

        /// <summary>
        /// The sites of the company; index 0 is an empty one, the blank choice.
        /// </summary>
        public ObservableCollection<Aziendecantieri> CaricaCantieri(int idazienda)
        {
            ObservableCollection<Aziendecantieri> listaentity = new ObservableCollection<Aziendecantieri> { new Aziendecantieri() };
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            foreach (var x in DNROCc.aziendecantieri.Where(c => c.IdAzienda == idazienda).ToList())
                listaentity.Add(new Aziendecantieri { Id = x.Id, Descrizione = x.Descrizione });
            return listaentity;
        }

        /// <summary>
        /// The cost centres (of every company); index 0 is an empty one, the blank choice.
        /// </summary>
        public ObservableCollection<Centricosto> CaricaCentriCosto()
        {
            ObservableCollection<Centricosto> listaentity = new ObservableCollection<Centricosto> { new Centricosto() };
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            foreach (var x in DNROCc.centricosto.ToList())
                listaentity.Add(new Centricosto { Id = x.Id, Descrizione = x.Descrizione });
            return listaentity;
        }

        /// <summary>
        /// The account rows of the journal entries of the year, activity (0: all) and date range,
        /// of every causal and number, in date, number and row order.
        /// </summary>
        public ObservableCollection<ListaAlpha> LeggiAlpha(int esercizio, int idattivita, DateTime datainizio, DateTime datafine)
        {
            ObservableCollection<ListaAlpha> lista = new ObservableCollection<ListaAlpha>();
            ObservableCollection<Primanota> listaprimanota = MovimentiContabili.GetListaSPN(esercizio, idattivita, datainizio, datafine,
                new ObservableCausaliiList(), null, null, null, 0, int.MaxValue);
            foreach (Primanota item in listaprimanota)
            {
                foreach (Primanotaconti conto in item.ListaConti.OrderBy(o => o.Rigo))
                {
                    lista.Add(new ListaAlpha
                    {
                        DataRegistrazione = item.DataRegistrazione,
                        NumeroRegistrazione = item.NumeroRegistrazione,
                        Rigo = conto.Rigo,
                        DescrizionePrimaNota = item.DescrizioneRegistrazione,
                        DescrizioneCausale = item.DescrizioneCausale,
                        TipoConto = conto.TipoConto,
                        Sottoconto = conto.Scheda,
                        DescrizioneSottoconto = conto.DescrizioneScheda,
                        DescrizioneRegistrazione = conto.DescrizioneRigo,
                        Dare = conto.ImportoDare,
                        Avere = conto.ImportoAvere
                    });
                }
            }
            return lista;
        }
    }
}
