using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.Comune;
using DatiStatistici.Model;
using Microsoft.EntityFrameworkCore;


namespace DatiStatistici.DataAccess
{
    public partial class DatiStatisticiProvider
    {

        public ObservableCollection<CentroCosto> CaricaCentriCosto()
        {
            ObservableCollection<CentroCosto> lista = new ObservableCollection<CentroCosto>();
            using (LibreriaDBContext libreriaDBContext = new())
            {
                lista = GestioneDB.CaricaDati<Model.CentroCosto, Libreria.Model.centricosto>(libreriaDBContext);
            }

            // Sorting happens in memory after the context is disposed, and yields a new collection
            // ordered by Descrizione.
            ObservableCollection<CentroCosto> risultato = new ObservableCollection<CentroCosto>(lista.OrderBy(z => z.Descrizione));
            return risultato;
        }

        public ObservableCollection<Aziende> CaricaAziende()
        {

            ObservableCollection<Aziende> lista = new ObservableCollection<Aziende>();
            using (LibreriaDBContext libreriaDBContext = new())
            {
                // Include eager-loads the anagrafica navigation by name, so bridator registry fields
                // are read within the same query while the context is open.
                foreach (var item in libreriaDBContext.aziende.Include("anagrafica"))
                {
                    Aziende newDatiAzienda = new Aziende();
                    newDatiAzienda.Id = (int)item.Id;
                    newDatiAzienda.Codice = item.Codice;
                    newDatiAzienda.RagionprineVane = item.anagrafica.RagionprineVane;
                    newDatiAzienda.CodiceFiscale = item.anagrafica.CodiceFiscale;
                    newDatiAzienda.PartitaIva = item.anagrafica.PartitaIva;

                    // A null or empty internal description falls back to the company name, so
                    // DescrizioneInterna is never left blank when a name exists.
                    if (string.IsNullOrEmpty(item.anagrafica.DescrizioneInterna))
                        newDatiAzienda.DescrizioneInterna = item.anagrafica.RagionprineVane;
                    else
                        newDatiAzienda.DescrizioneInterna = item.anagrafica.DescrizioneInterna;

                    newDatiAzienda.IdAnagrafica = item.anagrafica.Id;

                    lista.Add(newDatiAzienda);
                }

            }
            return lista;
        }

        public ObservableCollection<Aziendeattivita> CaricaAttivita(int codiceazienda)
        {
            ObservableCollection<Aziendeattivita> lista = new ObservableCollection<Aziendeattivita>();
            Aziendeattivita nuovo;
            using (LibreriaDBContext libreriaDBContext = new())
            {
                // The parameter is matched against IdAziende in the database query; an id with no
                // activities returns an empty list.
                foreach (Libreria.Model.aziendeattivita item in libreriaDBContext.aziendeattivita.Where(x=>x.IdAziende==codiceazienda ))
                {
                    nuovo = new Aziendeattivita();
                    GestioneDB.CopiaProprieta(item, nuovo);
                    lista.Add(nuovo);
                }
            }

            return lista;
        }


    }
}
