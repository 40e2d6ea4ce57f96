using Libreria;
using Libreria.DataContext;
using LibreriaContabilita.PianoConti;
using SchedeContabili.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace SchedeContabili.DataAccess
{
    /// <summary>
    /// Reads and writes the account cards (schedecontabili) and their taxonomy links
    /// (raccorditassonomia) in the company database, and reads the taxonomies from the files
    /// database.
    /// </summary>
    public class SchedeContabiliProvider
    {
        /// <summary>
        /// The links of the previous year (the screen's default) are carried over from the year
        /// before it where that year has none.
        /// </summary>
        public SchedeContabiliProvider()
        {
            LibreriaContabilita.Varie.AggiornaRaccordi(DateTime.Now.Year - 1);
        }

        /// <summary>
        /// The cards ordered by code (only those of type tipo when given), each with its own links:
        /// the balance-sheet ones (TipoRaccordo null or "B") in ListaCEE, the notes ones ("N") in
        /// ListaNI.
        /// </summary>
        public ObservableCollection<Schedecontabili> GetSchedecontabili(string tipo)
        {
            ObservableCollection<Schedecontabili> elenco = new ObservableCollection<Schedecontabili>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var raccordi = DNROC.raccorditassonomia.Where(x => x.IdSettoreAttivita == null).ToList();
                foreach (LibreriaContabilita.Model.Schedecontabili scheda in GestorePianoConti.GetSchedecontabili(tipo))
                {
                    Schedecontabili item = new Schedecontabili();
                    GestioneDB.CopiaProprieta(scheda, item);
                    foreach (Libreria.Model.raccorditassonomia itemr in raccordi.Where(x => x.IdSchedaContabile == item.Id))
                    {
                        Raccorditassonomia racc = new Raccorditassonomia();
                        GestioneDB.CopiaProprieta(itemr, racc);
                        if (itemr.TipoRaccordo == "N") item.ListaNI.Add(racc); else item.ListaCEE.Add(racc);
                    }
                    elenco.Add(item);
                }
            }
            return elenco;
        }

        /// <summary>
        /// The balance-sheet taxonomy, each row with its fiscal-year rows in ListaAnni.
        /// </summary>
        public ObservableCollection<Tassonomiabilanci> GetTassonomie()
        {
            ObservableCollection<Tassonomiabilanci> elenco = new ObservableCollection<Tassonomiabilanci>();
            using (LibreriaFilesContext DNROC = new LibreriaFilesContext())
            {
                var anni = DNROC.tassonomiabilanciesercizi.ToList();
                foreach (Libreria.Model.tassonomiabilanci itemtasso in DNROC.tassonomiabilanci.ToList())
                {
                    Tassonomiabilanci item = new Tassonomiabilanci();
                    GestioneDB.CopiaProprieta(itemtasso, item);
                    item.ListaAnni = anni.Where(x => x.IdTassonomia == itemtasso.Id).ToList();
                    elenco.Add(item);
                }
            }
            return elenco;
        }

        /// <summary>
        /// The notes taxonomy items that can be linked (swCollegabile).
        /// </summary>
        public ObservableCollection<Tassonomiani> GetTassonomieNi()
        {
            ObservableCollection<Tassonomiani> elenco = new ObservableCollection<Tassonomiani>();
            using (LibreriaFilesContext DNROC = new LibreriaFilesContext())
            {
                foreach (Libreria.Model.tassonomiani itemtasso in DNROC.tassonomiani.Where(x => x.swCollegabile == true).ToList())
                {
                    Tassonomiani item = new Tassonomiani();
                    GestioneDB.CopiaProprieta(itemtasso, item);
                    elenco.Add(item);
                }
            }
            return elenco;
        }

        /// <summary>
        /// Inserts the card (nuovo) or updates it; after a successful insert the card takes its new
        /// Id. Its links are saved apart (AggiornaCee).
        /// </summary>
        public bool Aggiorna(Schedecontabili itemdarec, bool nuovo)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.schedecontabili itemric = nuovo ? new Libreria.Model.schedecontabili() : DNROC.schedecontabili.FirstOrDefault(z => z.Id == itemdarec.Id);
                if (itemric == null) return false;
                GestioneDB.CopiaProprieta(itemdarec, itemric, true);
                if (nuovo) DNROC.schedecontabili.Add(itemric);
                bool resok = GestioneDB.Salvadati(DNROC);
                if (resok) itemdarec.Id = itemric.Id;
                return resok;
            }
        }

        /// <summary>
        /// Deletes the card with all its taxonomy links, in one save.
        /// </summary>
        public bool Cancella(Schedecontabili itemdacanc)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                DNROC.raccorditassonomia.RemoveRange(DNROC.raccorditassonomia.Where(x => x.IdSchedaContabile == itemdacanc.Id));
                Libreria.Model.schedecontabili cancitem = DNROC.schedecontabili.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem != null) DNROC.Remove(cancitem);
                return GestioneDB.Salvadati(DNROC);
            }
        }

        /// <summary>
        /// Inserts the link (Id 0) or updates it; after a successful insert the link takes its new
        /// Id, so that it can be edited or deleted at once.
        /// </summary>
        public bool AggiornaCee(Raccorditassonomia itemdarec)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.raccorditassonomia itemric = itemdarec.Id == 0 ? new Libreria.Model.raccorditassonomia() : DNROC.raccorditassonomia.FirstOrDefault(z => z.Id == itemdarec.Id);
                if (itemric == null) return false;
                GestioneDB.CopiaProprieta(itemdarec, itemric, true);
                if (itemdarec.Id == 0) DNROC.raccorditassonomia.Add(itemric);
                bool resok = GestioneDB.Salvadati(DNROC);
                if (resok) itemdarec.Id = itemric.Id;
                return resok;
            }
        }

        /// <summary>
        /// Deletes the link; one already gone is ignored.
        /// </summary>
        public bool CancellaCee(Raccorditassonomia itemdacanc)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.raccorditassonomia cancitem = DNROC.raccorditassonomia.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem != null) DNROC.Remove(cancitem);
                return GestioneDB.Salvadati(DNROC);
            }
        }
    }
}
