using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using DatiGeneraliEffetti.Model;

namespace DatiGeneraliEffetti.DataAccess
{
    public class DatiGeneraliEffettiProvider
    {
        /// <summary>
        /// Reads the settings record with Id 1, creating and saving it empty when it is missing.
        /// </summary>
        public Dgmagazzino GetDGEffetti()
        {
            using (var db = new LibreriaDBContext())
            {
                Libreria.Model.dgmagazzino itemdgmagazzino = db.dgmagazzino.FirstOrDefault(x => x.Id == 1);
                if (itemdgmagazzino == null)
                {
                    itemdgmagazzino = new Libreria.Model.dgmagazzino();
                    itemdgmagazzino.Id = 1;
                    db.dgmagazzino.Add(itemdgmagazzino);
                    GestioneDB.Salvadati(db);
                }
                return GestioneDB.CopiaProprieta(itemdgmagazzino, new Dgmagazzino());
            }
        }

        public ObservableCollection<Causalicontabili> GetCausaliContabili()
        {
            return new ObservableCollection<Causalicontabili>(GestioneDB.CaricaDati<Causalicontabili, Libreria.Model.causalicontabili>().OrderBy(x => x.Codice));
        }

        /// <summary>
        /// Writes the bill settings (the four causals and the direct-debit scheme and type) to the
        /// Id 1 row, creating it if absent; the other settings of the row stay as they are.
        /// </summary>
        public bool Aggiorna(Dgmagazzino itemdarec)
        {
            using (var db = new LibreriaDBContext())
            {
                bool NuovoRecord = false;
                Libreria.Model.dgmagazzino itemdgmagazzino = db.dgmagazzino.FirstOrDefault(z => z.Id == 1);
                if (itemdgmagazzino == null)
                {
                    itemdgmagazzino = new Libreria.Model.dgmagazzino();
                    itemdgmagazzino.Id = 1;
                    NuovoRecord = true;
                }

                itemdgmagazzino.IdCausalePresentazioneDistinta = itemdarec.IdCausalePresentazioneDistinta;
                itemdgmagazzino.IdCausaleIncassoDistinta = itemdarec.IdCausaleIncassoDistinta;
                itemdgmagazzino.IdCausaleAccreditoDistinta = itemdarec.IdCausaleAccreditoDistinta;
                itemdgmagazzino.IdCausaleInsolutoEfetto = itemdarec.IdCausaleInsolutoEfetto;
                itemdgmagazzino.SchemaRid = itemdarec.SchemaRid;
                itemdgmagazzino.TipologiaAddebitoRid = itemdarec.TipologiaAddebitoRid;

                if (NuovoRecord) db.dgmagazzino.Add(itemdgmagazzino);
                return GestioneDB.Salvadati(db);
            }
        }
    }
}
