/*
 * Reads from the comuni table, through LibreriaFilesContext, the rows whose CodiceCatastale starts
 * with "Z". It copies each row into a Nazioni model object and keeps them, sorted by Descrizione,
 * in a collection the constructor builds once. GetNazioni returns that same instance, so the view
 * model works on the list the provider holds. AggiornaCodiceErario opens its own context, writes
 * the new CodiceErario to the matching comuni row and saves through GestioneDB.Salvadati; it does
 * not touch the in-memory list, so the caller must update it.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Nazioni.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace Nazioni.DataAccess
{
    public class NazioniProvider
    {
        /// <summary>
        /// This field is reassigned at the end of CaricaNazioni, so the empty instance created here
        /// is never the one GetNazioni returns.
        /// </summary>
        ObservableCollection<Nazioni.Model.Nazioni> listaNazioni = new ObservableCollection<Nazioni.Model.Nazioni>();
        public NazioniProvider()
        {
            CaricaNazioni();
        }
        ObservableCollection<Nazioni.Model.Nazioni> CaricaNazioni()
        {
            listaNazioni.Clear();
            Nazioni.Model.Nazioni na;
            using (LibreriaFilesContext ctx = new LibreriaFilesContext())
            {
                foreach (var comu in ctx.comuni.Where(x => x.CodiceCatastale.Substring(0, 1) == "Z"))
                {
                    na = new Nazioni.Model.Nazioni();
                    na.CodiceCatastale = comu.CodiceCatastale;
                    na.Descrizione = comu.Descrizione;
                    na.CodiceAuto= comu.CodiceAuto;
                    // Nullable columns are read with GetValueOrDefault, so a missing Istat code,
                    // erario code or VAT length becomes 0 in the model.
                    na.CodiceIstat = comu.CodiceIstat.GetValueOrDefault();
                    na.CodiceErario= comu.CodiceErario.GetValueOrDefault();
                    na.CodiceIso2 = comu.CodiceIso2;
                    na.CodiceIso3 = comu.CodiceIso3;
                    na.LunghezzaPartitaIva= comu.LunghezzaPartitaIva.GetValueOrDefault();
                    na.CodiceNazioneEpt = comu.CodiceNazioneEpt;
                    na.swBlackList = comu.swBlackList;
                    na.CodiceDmag= comu.CodiceDmag;
                    listaNazioni.Add(na);
                }
            }
            // OrderBy sorts by Descrizione and feeds a new collection, which replaces the field.
            listaNazioni = new ObservableCollection<Nazioni.Model.Nazioni>(listaNazioni.OrderBy(comune => comune.Descrizione));
            return listaNazioni;
        }

        public ObservableCollection<Nazioni.Model.Nazioni> GetNazioni()
        {
            return listaNazioni;
        }

        internal void AggiornaCodiceErario(int codiceerario, Nazioni.Model.Nazioni nazione)
        {
            using (LibreriaFilesContext ctx = new LibreriaFilesContext())
            {
                comuni c = null;
                c = ctx.comuni.FirstOrDefault(z => z.CodiceCatastale == nazione.CodiceCatastale);
                c.CodiceErario = (short)codiceerario;
                GestioneDB.Salvadati(ctx);
            }
        }
    }
}
