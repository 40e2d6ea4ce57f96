/*
 * Small data-access helpers for the partial provider, each opening and disposing its own
 * LibreriaDBContext. One maps a code to its description in table 70 of GestoreTabelle, one
 * collects variant ids, and one overwrites a single cedolinianf amount. AggiornaCedolinianf
 * replaces a rapporto's unlinked type "A" cedolinianf rows with rows built from recalculated
 * months.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.DataContext.Validation;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
 
using RapportiLavoro.Frontend.SchedaSmart.Classi;
using RapportiLavoro.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {

        private string getdescrizionemansioneedile(string codice)
        {
            // Takes the first row whose Codice matches. A missing code yields string.Empty, not
            // null.
            var t = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(70).Where(x => x.Codice == codice).FirstOrDefault();
            if (t != null) return t.Descrizione; else return string.Empty;
        }

        /// <summary>
        /// Ritorna la lista degli id delle varianti correnti in base all'attività passata come parametro
        /// </summary>
        internal ObservableCollection<int> GetIdAttivita(Rapportilavorovarianti AttivitaCorrente)
        {
            using (var ctx = new LibreriaDBContext())
            {
                // prendo solo le varianti correnti
                var lista=ctx.rapportilavorovarianti
                    .Where(varianti => varianti.IdRapportoLavoro == AttivitaCorrente.IdRapportoLavoro && varianti.Decorrenza == AttivitaCorrente.Decorrenza)
                    .Select(varianti => varianti.Id);
                // The query runs here, inside the using block, so the ids are read before the
                // context is disposed.
                return new ObservableCollection<int>(lista);
            }
        }


        internal void CambiaValoreCedolinianf(int id, decimal importo)
        {
            using (var ctx=new LibreriaDBContext())
            {
                // First throws when no row has this id. Nothing is created in that case.
                var c=ctx.cedolinianf.First(x=>x.Id==id);
                c.Importo=importo;
                ctx.SaveChanges();
            }
        }


        internal void AggiornaCedolinianf(int idrapportoanf, DatiRicalcoloAnf ricalcoloAnf)
        {
            using(var ctx = new LibreriaDBContext())
            {
                // inizio a cancellare i cedolini anf talvolta aggiornati da ricalcoli
                var listacancella = ctx.cedolinianf
                    .Where(ca => ca.IdRapportilavoroanf == idrapportoanf && ca.Tipo == "A" && ca.IdCedolini==null)
                    .Select(ca => ca.Id)
                    .ToList();
                // Only type "A" rows with no IdCedolini are deleted, so rows already tied to a
                // cedolino stay. Each removal is saved on its own.
                foreach (var iddacanc in listacancella)
                {
                    var c = ctx.cedolinianf.FirstOrDefault(x => x.Id == iddacanc);
                    ctx.Remove(c);
                    ctx.SaveChanges();
                }
                // ora mettiamo i cedolini anf se presenti
                foreach(var mese in ricalcoloAnf.ListaMesi.Where(x=>x.Differenza!=0m || x.DifferenzaDL79!=0m))
                {
                    // Only months where Differenza or DifferenzaDL79 is non-zero get here, one new
                    // row per month.
                    cedolinianf c = new cedolinianf();
                    c.IdRapportilavoroanf = idrapportoanf;
                    c.Tipo = "A";
                    // Year and month are packed as Anno*100+Mese, e.g. Anno 2019 and Mese 3 give
                    // 201903.
                    c.Mese=mese.Anno*100+mese.Mese;
                    c.Giorni = mese.Giorni;
                    c.Importo = mese.Differenza;
                    c.ImportoDL79=mese.DifferenzaDL79;
                    ctx.Add(c);
                    ctx.SaveChanges();
                }
            }
        }
    }
}
