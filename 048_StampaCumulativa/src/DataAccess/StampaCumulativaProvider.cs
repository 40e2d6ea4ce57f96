/*
 * Loads practices, a practice's clients, a single client and saved registry selections from the
 * Libreria database into observable model objects for binding. Each method opens its own
 * short-lived LibreriaDBContext, eagerly loads the linked anagrafica row, and copies the needed
 * values into newly created model objects rather than returning entities.
 * CaricaSelezioniAnagrafiche turns the flat selection rows into headers that each carry a list of
 * member registry ids. The methods share no state, so they can be called in any order.
 */
using Libreria;
using Libreria.DataContext;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Microsoft.EntityFrameworkCore;


namespace StampaCumulativa.DataAccess
{
    public class StampaCumulativaProvider
    {


        /// <summary>
        /// Returns every studio row, with an empty collection when the table is empty. Each studio
        /// must have its anagrafica loaded, because name and tax code are read from it.
        /// </summary>
        public ObservableCollection<Model.Studio> GetStudio()
        {

            ObservableCollection<Model.Studio> datimodel = new ObservableCollection<Model.Studio>();

            using (var dbContext = new LibreriaDBContext())
            {
                // The string Include loads the anagrafica navigation in the same query, so
                // record.anagrafica is filled when the loop reads it.
                foreach (var record in dbContext.studio.Include("anagrafica"))
                {
                    Model.Studio modelbase = new Model.Studio();
                    GestioneDB.CopiaProprieta(record, modelbase);
                    // These two values are set after the generic copy because they live on the
                    // linked anagrafica, not on the studio row itself.
                    modelbase.RagionprineVane = record.anagrafica.RagionprineVane;
                    modelbase.CodiceFiscale = record.anagrafica.CodiceFiscale;
                    datimodel.Add(modelbase);
                }
            }
            return datimodel;
        }


        /// <summary>
        /// Returns the clients whose Studio equals codicestudio. Clients with no studio are
        /// excluded, and an unknown code gives an empty collection.
        /// </summary>
        public ObservableCollection<Model.Aziende> CaricaAziende(int codicestudio)
        {
            ObservableCollection<Model.Aziende> datimodel = new ObservableCollection<Model.Aziende>();
            Model.Aziende modelbase;
            using (var dbContext = new LibreriaDBContext())
            {
                foreach (var record in dbContext.aziende.Include("anagrafica").Where(x => x.Studio != null && x.Studio == codicestudio))
                {
                    modelbase = new Model.Aziende();
                    // The entity Id is cast to int for the model.
                    modelbase.Id = (int)record.Id;
                    modelbase.Codice = record.Codice;
                    modelbase.RagionprineVane = record.anagrafica.RagionprineVane;
                    modelbase.CodiceFiscale = record.anagrafica.CodiceFiscale;
                    modelbase.PartitaIva = record.anagrafica.PartitaIva;

                    // The display description falls back to the RagionprineVane value when
                    // DescrizioneInterna is null or empty. For example, an empty description with
                    // RagionprineVane "ABC" gives DescrizioneInterna "ABC".
                    if (string.IsNullOrEmpty(record.anagrafica.DescrizioneInterna))
                        modelbase.DescrizioneInterna = record.anagrafica.RagionprineVane;
                    else
                        modelbase.DescrizioneInterna = record.anagrafica.DescrizioneInterna;

                    modelbase.IdAnagrafica = record.anagrafica.Id;

                    datimodel.Add(modelbase);
                }
            }

            return datimodel;
        }

        /// <summary>
        /// Loads one client by Id with the same mapping as CaricaAziende, and also fills IdStudio.
        /// If no row matches, it returns a new, empty Aziende rather than null.
        /// </summary>
        public Model.Aziende CaricaAzienda(int id)
        {

            Model.Aziende datimodel = new Model.Aziende();
            Model.Aziende modelbase;
            using (var dbContext = new LibreriaDBContext())
            {
                foreach (var record in dbContext.aziende.Include("anagrafica").Where(z => z.Id == id))
                {
                    modelbase = new Model.Aziende();
                    modelbase.Id = (int)record.Id;
                    modelbase.Codice = record.Codice;
                    modelbase.RagionprineVane = record.anagrafica.RagionprineVane;
                    modelbase.CodiceFiscale = record.anagrafica.CodiceFiscale;
                    modelbase.PartitaIva = record.anagrafica.PartitaIva;

                    if (string.IsNullOrEmpty(record.anagrafica.DescrizioneInterna))
                        modelbase.DescrizioneInterna = record.anagrafica.RagionprineVane;
                    else
                        modelbase.DescrizioneInterna = record.anagrafica.DescrizioneInterna;

                    modelbase.IdAnagrafica = record.anagrafica.Id;
                    modelbase.IdStudio = record.Studio;

                    // If more than one row matched, each one overwrites the previous one, so the
                    // last row read is returned.
                    datimodel = modelbase;
                }
            }

            return datimodel;
        }


        /// <summary>
        /// Loads every selezionianagrafiche row through the generic loader, mapped to the local
        /// model type.
        /// </summary>
        private ObservableCollection<Model.SelezioniAnagrafiche> GetSelezioniAnagrafiche()
        {
            return GestioneDB.CaricaDati<Model.SelezioniAnagrafiche, Libreria.Model.selezionianagrafiche>();
        }

        /// <summary>
        /// Uses two passes over the same list. The first pass keeps the header rows
        /// (IdSelezioniAnagrafiche 0) and gives each one an empty id list. The second pass adds
        /// each detail row's IdAnagrafica to the header whose Id it names. The headers must exist
        /// first, or the detail pass finds nothing. Example: rows {Id 5, IdSel 0} and {Id 9, IdSel
        /// 5, IdAnagrafica 42} give one header, Id 5, with list [42].
        /// </summary>
        public ObservableCollection<Model.SelezioniAnagrafiche> CaricaSelezioniAnagrafiche()
        {

            ObservableCollection<Model.SelezioniAnagrafiche> oggetti = GetSelezioniAnagrafiche();

            ObservableCollection<Model.SelezioniAnagrafiche> oggettitestata = new ObservableCollection<Model.SelezioniAnagrafiche>();

            foreach (var record in oggetti.Where(z => z.IdSelezioniAnagrafiche == 0))
            {
                record.SelezioniAnagraficheDettaglio = new ObservableCollection<int>();
                oggettitestata.Add(record);
            }


            foreach (var record in oggetti.Where(z => z.IdSelezioniAnagrafiche != 0))
            {
                // A detail row whose header is not among the headers is dropped without error.
                Model.SelezioniAnagrafiche selezionianagrafiche = oggettitestata.FirstOrDefault(z => z.Id == record.IdSelezioniAnagrafiche);
                if (selezionianagrafiche != null)
                    selezionianagrafiche.SelezioniAnagraficheDettaglio.Add((int)record.IdAnagrafica);

            }
            return oggettitestata;
        }
    }
}
