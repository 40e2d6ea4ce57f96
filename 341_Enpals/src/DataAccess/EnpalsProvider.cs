/*
 * Loads the yearly ENPALS headers and contribution rates from the database once, in the
 * constructor, and then answers year lookups from memory. Table 26 from GestoreTabelle is read
 * first, so that each contribution row can get its qualification description as it is copied. The
 * years, the headers and the contributions are then read inside a single context that is disposed
 * when loading ends. GetAnni, GetTestata and GetContributi only read the cached collections, so a
 * new provider is needed to see later database changes.
 */
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Enpals.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace Enpals.DataAccess
{
    public class EnpalsProvider
    {
        /// <summary>
        /// Filled by the constructor with the distinct years of the header table. It is not sorted,
        /// so it keeps the order the query returns. GetAnni and the view model receive this same
        /// list instance.
        /// </summary>
        List<int> listaanni = new List<int>();
        public List<int> ListaAnni
        {
            get
            {
                return listaanni;
            }
            set
            {
                listaanni = value;
            }
        }

        /// <summary>
        /// Qualification codes and descriptions from table 26. The constructor uses them only to
        /// fill DescrizioneQualifica on each contribution.
        /// </summary>
        ObservableCollection<Tabelle> qualificheEnpals = new ObservableCollection<Tabelle>();

        /// <summary>
        /// Never read by the view model, which keeps bridator own current year.
        /// </summary>
        private int annocorrente;
        public int AnnoCorrente
        {
            get
            {
                return annocorrente;
            }
            set
            {
                annocorrente = value;
            }
        }
        ObservableCollection<Enpalstestata> testate = new ObservableCollection<Enpalstestata>();
        public ObservableCollection<Enpalstestata> Testate
        {
            get
            {
                return testate;
            }
            set
            {
                testate = value;
            }
        }
        ObservableCollection<Enpalscontributi> contributi = new ObservableCollection<Enpalscontributi>();
        public ObservableCollection<Enpalscontributi> Contributi
        {
            get
            {
                return contributi;
            }
            set
            {
                contributi = value;
            }
        }
        public EnpalsProvider()
        {
            // Read before the database query because every contribution row needs bridator description
            // from here.
            qualificheEnpals = GestoreTabelle.GetTabelle(26);
            using (var db = new LibreriaFilesContext())
            {
                // Years come from the header table only, so a year that has contributions but no
                // header row never shows up in the list.
                ListaAnni = db.enpalstestata.Select(x => x.Anno).Distinct().ToList();
                // Each row is copied field by field into a new model object. The copies stay in
                // Testate after the context is disposed at the end of the using block.
                foreach (var item in db.enpalstestata)
                {
                    Enpalstestata t = new Enpalstestata
                    {
                        Id = item.Id,
                        Anno = item.Anno,
                        Massimale1 = item.Massimale1,
                        Massimale2 = item.Massimale2,
                        Massimale3 = item.Massimale3,
                        Massimale4 = item.Massimale4,
                        Massimale5 = item.Massimale5,
                        Massimale6 = item.Massimale6,
                        Massimale7 = item.Massimale7,
                        Massimale8 = item.Massimale8,
                        MassimaleSolidarieta = item.MassimaleSolidarieta,
                        MinimaleGiornaliero = item.MinimaleGiornaliero,
                        Scaglione1 = item.Scaglione1,
                        Scaglione2 = item.Scaglione2,
                        Scaglione3 = item.Scaglione3,
                        Scaglione4 = item.Scaglione4,
                        Scaglione5 = item.Scaglione5,
                        Scaglione6 = item.Scaglione6,
                        Scaglione7 = item.Scaglione7,
                        Scaglione8 = item.Scaglione8,
                    };
                    Testate.Add(t);
                }
                foreach (var item in db.enpalscontributi)
                {
                    // First throws InvalidOperationException when no table 26 entry has the row's
                    // Qualifica code, which aborts the whole constructor. If a code appears twice
                    // in table 26, the first entry's description is used.
                    Enpalscontributi c = new Enpalscontributi
                    {
                        Id = item.Id,
                        Anno = item.Anno,
                        ContributoAzienda1 = item.ContributoAzienda1,
                        ContributoAzienda2 = item.ContributoAzienda2,
                        ContributoAzienda3 = item.ContributoAzienda3,
                        ContributoDipendente1 = item.ContributoDipendente1,
                        ContributoDipendente2 = item.ContributoDipendente2,
                        ContributoDipendente3 = item.ContributoDipendente3,
                        Qualifica = item.Qualifica,
                        DescrizioneQualifica = qualificheEnpals.First(x => x.Codice == item.Qualifica).Descrizione,
                    };
                    Contributi.Add(c);
                }
            }
        }
        public List<int> GetAnni()
        {
            return ListaAnni;
        }
        public Enpalstestata GetTestata(int anno)
        {
            // Returns null when no header exists for the year. If two headers share a year, the
            // first one loaded wins.
            Enpalstestata result = Testate.FirstOrDefault(x => x.Anno == anno);
            return result;
        }
        public ObservableCollection<Enpalscontributi> GetContributi(int anno)
        {
            // Builds a new collection on each call, but it holds the same objects as Contributi.
            // Editing an item changes the cached row, while adding or removing items leaves
            // Contributi untouched.
            return new ObservableCollection<Enpalscontributi>(Contributi.Where(x => x.Anno == anno));
        }
    }
}
