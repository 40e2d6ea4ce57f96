/*
 * Loads company and activity data through short-lived LibreriaDBContext instances. CaricaAziende
 * flattens each company and its registry entry into an Aziende item. CaricaAttivita copies one
 * company's activities into new Aziendeattivita objects.
 */
using LibreriaPaghe;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using RiepilogoCosti.Model;
using Libreria.Model;
using Libreria.DataContext;

namespace RiepilogoCosti.DataAccess
{
    public partial class RiepilogoCostiProvider : ZENRELORModel
    {
        /// <summary>
        /// Reads every company with no filter or ordering, so the list follows the order the query
        /// returns.
        /// </summary>
        public ObservableCollection<Aziende> CaricaAziende()
        {
            ObservableCollection<Aziende> recordLista = new ObservableCollection<Aziende>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Including anagrafica loads each company's registry entry with it. The name,
                // fiscal code, VAT number and registry Id are then read inside the loop.
                var query1 = DNROC.aziende.Include("anagrafica");

                foreach (var item in query1)
                {
                    Aziende recordaziende = new Aziende();
                    recordaziende.Id = (int) item.Id;
                    recordaziende.Codice = (string) item.Codice;
                    recordaziende.RagionprineVane = item.anagrafica.RagionprineVane;
                    recordaziende.CodiceFiscale = item.anagrafica.CodiceFiscale;
                    recordaziende.PartitaIva = item.anagrafica.PartitaIva;
                    // A null or empty internal description is filled from the registry name
                    // instead.
                    if ( String.IsNullOrEmpty(item.anagrafica.DescrizioneInterna)) recordaziende.DescrizioneInterna = item.anagrafica.RagionprineVane;
                    else recordaziende.DescrizioneInterna = item.anagrafica.DescrizioneInterna;
                    recordaziende.IdAnagrafica = item.anagrafica.Id;
                    recordLista.Add(recordaziende);
                }
            }
            return recordLista;
        }


        /// <summary>
        /// codiceazienda is matched against IdAziende, so it takes the company Id, not bridator Codice.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita(int codiceazienda)
        {
            var ListaAttivita = new ObservableCollection<Aziendeattivita>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Loads each activity of the company together with its aziendeattivitacontratti.
                var query = DNROC.aziendeattivita.Include("aziendeattivitacontratti").Where(x => x.IdAziende == codiceazienda);
                foreach (var item in query)
                {
                    Aziendeattivita recordAziendeAttivita = new Aziendeattivita();
                    // Values go into a new Aziendeattivita through GestioneDB.CopiaProprieta. The
                    // list holds that new object, not the entity read from the context.
                    GestioneDB.CopiaProprieta(item, recordAziendeAttivita);
                    ListaAttivita.Add(recordAziendeAttivita);
                }
            }
            return ListaAttivita;
        }
    }
}
