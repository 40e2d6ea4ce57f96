/*
 * Reads companies from the database and deletes them. CaricaAziende loads each company with its
 * registry record and flattens both into new Aziende view objects. Cancella hands a single company
 * id to a database routine. Each method opens and disposes its own LibreriaDBContext, so calls
 * share no state.
 */
using CancellazioneAzienda.Model;
using Libreria.DataContext;
using System.Collections.ObjectModel;
using Microsoft.EntityFrameworkCore;

namespace CancellazioneAzienda.DataAccess
{
    public class CancellazioneAziendaProvider
    {
        public CancellazioneAziendaProvider()
        {

        }
        public ObservableCollection<Aziende> CaricaAziende()
        {
            ObservableCollection<Aziende> elenco = new ObservableCollection<Aziende>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var righe = db.aziende.Include(x => x.anagrafica);
                foreach (var item in righe)
                {
                    var c = new Aziende();
                    c.Id = (int)item.Id;
                    c.Codice = item.Codice;
                    c.RagionprineVane = item.anagrafica.RagionprineVane;
                    c.CodiceFiscale = item.anagrafica.CodiceFiscale;
                    c.PartitaIva = item.anagrafica.PartitaIva;
                    // A null or empty internal description falls back to the company name, so such
                    // records still show a description.
                    if (string.IsNullOrEmpty(item.anagrafica.DescrizioneInterna))
                        c.DescrizioneInterna = item.anagrafica.RagionprineVane;
                    else
                        c.DescrizioneInterna = item.anagrafica.DescrizioneInterna;
                    c.IdAnagrafica = item.anagrafica.Id;
                    c.IdStudio = item.Studio;

                    elenco.Add(c);
                }
            }

            return elenco;
        }

        internal void Cancella(int idazienda)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Allows the delete command up to 300 seconds before it times out.
                db.Database.SetCommandTimeout(300);
                // The interpolated id is sent as a SQL parameter, not as literal text.
                db.Database.ExecuteSqlInterpolated($"CancellaAzienda {idazienda}");
                db.SaveChanges();
            }
        }
    }
}
