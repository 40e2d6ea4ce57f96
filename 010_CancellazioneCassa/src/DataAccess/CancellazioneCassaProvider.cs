/*
 * Deletes the cash documents of sezionale 9 dated on or before the view model's Data, and reads
 * the working date from the database. Each method opens and disposes its own context.
 * CancellaCassa finds the matching documents, asks the user to confirm their number, then deletes
 * them one at a time. While it runs, it writes progress into the view model's LabelDati.
 */
using CancellazioneCassa.VVModel;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace CancellazioneCassa.DataAccess
{
    public class CancellazioneCassaProvider
    {

        internal DateTime GetDataLavoro()
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Takes the working date from the first row of obvitix and throws if the table is
                // empty.
                return db.obvitix.First().DataLavoro;
            }
        }

        internal void CancellaCassa(CancellazioneCassaVVM model)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The query runs once into a collection, so the count shown and the documents
                // deleted come from the same result. Because the test is <=, a Data of 10/03
                // includes documents dated 10/03.
                ObservableCollection<cassa> cassa = new ObservableCollection<cassa>(db.cassa.Where(cassa => cassa.Sezionale== 9 && cassa.DataDocumento <= model.Data));
                if (cassa.Count == 0)
                {
                    MessageBox.Show("Nessun documento da cancellare alla data richiesta");
                    return;
                }
                var risposta = MessageBox.Show("L'operazione cancellerà " + cassa.Count + " documenti. Confermi l'operazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (risposta == MessageBoxResult.No)
                    return;
                foreach (cassa c in cassa)
                {
                    // Assigning LabelDati raises PropertyChanged, so the bound label shows each
                    // document as it is processed.
                    model.LabelDati = "Cancellazione documento " + c.TipoDocumento + " n. " + c.NumeroDocumento + " del " + c.DataDocumento.ToString("dd/MM/yyyy");
                    // The timeout is 300 seconds and applies to each delete command. It is set
                    // again on every pass of the loop.
                    db.Database.SetCommandTimeout(300);
                    // Each document is deleted by bridator Id through the cancellacassa command, one
                    // call per document.
                    db.Database.ExecuteSqlInterpolated($"cancellacassa {c.Id}");
                }
            }

        }
    }
}
