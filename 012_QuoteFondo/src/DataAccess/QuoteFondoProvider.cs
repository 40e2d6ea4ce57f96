/*
 * Reads every pension fund, employer company and fund profile from the database once, in the
 * constructor, and turns each row into an in-memory model object held in observable collections.
 * The getters hand out those same collections without reloading, so data changed in the database
 * afterwards is not seen until a new provider is built. The single-month GetListaQuote overload
 * forwards to the five-argument overload with the month as both range ends.
 */
using System.Collections.ObjectModel;
using System.Windows;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using Libreria.Model;
using GestioneAnagrafica.DataAccess;
using QuoteFondo.Model;

namespace QuoteFondo.DataAccess
{
    public partial class QuoteFondoProvider
    {
        ObservableCollection<Azienda> listaaziende = new ObservableCollection<Azienda>();
        ObservableCollection<Fondo> listafondi = new ObservableCollection<Fondo>();
        ObservableCollection<ProfiloFondo> listaprofili = new ObservableCollection<ProfiloFondo>();
        public QuoteFondoProvider()
        {
            listafondi = new ObservableCollection<Fondo>();
            listaprofili = new ObservableCollection<ProfiloFondo>();
            // The context is disposed at the end of this block, so each loop must read all of its
            // rows before the block closes.
            using (var context = new LibreriaDBContext())
            {
                foreach (fondipensione item in context.fondipensione)
                {
                    listafondi.Add(new Fondo() { Id = item.Id, Descrizione = item.Descrizione,Covip=item.CodiceCovip, swEscludiStampaCumulativa = item.swEscludiStampaCumulativa });
                }
                // Include loads the related registry row so item.anagrafica is filled;
                // GetAnagrafica then makes one extra lookup per company for the full Anagrafica
                // object.
                foreach (aziende item in context.aziende.Include("anagrafica"))
                {
                    listaaziende.Add(new Azienda() { Id = item.Id, Codice = item.Codice, Descrizione = item.anagrafica.RagionprineVane, PartitaIva = item.anagrafica.PartitaIva,Anagrafica = GestioneAnagraficaProvider.GetAnagrafica(item.IdAnagrafica) });
                }
                foreach (fondipensioneprofili item in context.fondipensioneprofili)
                {
                    listaprofili.Add(new ProfiloFondo() { Id = item.Id, PercentualeAzienda = item.PercentualeAzienda, PercentualeDipendente = item.PercentualeDipendente, PercentualeTfr = item.PercentualeTfr });
                }
            }
        }

        /// <summary>
        /// Returns the shared instance, so items a caller adds or removes are seen by every other
        /// caller of this provider.
        /// </summary>
        internal ObservableCollection<Fondo> GetFondi()
        {
            return listafondi;
        }
        internal ObservableCollection<Azienda> GetAziende()
        {
            return listaaziende;
        }
        internal ObservableCollection<ProfiloFondo> GetProfili()
        {
            return listaprofili;
        }
        /// <summary>
        /// For example, GetListaQuote(3, 2024) runs GetListaQuote(3, 3, 2024, null, null).
        /// </summary>
        public ObservableCollection<DatoFondo> GetListaQuote(int MeseCorrente, int AnnoCorrente)
        {            
            return GetListaQuote(MeseCorrente,MeseCorrente, AnnoCorrente, null, null);
        }
       
        
        /// <summary>
        /// Maps null to zero and keeps any other value: null gives 0m, 12.5m gives 12.5m.
        /// </summary>
        private decimal todecimal(decimal? nullable)
        {
            return nullable ?? decimal.Zero;
        }
    }
}
