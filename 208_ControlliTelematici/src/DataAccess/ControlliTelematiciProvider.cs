using ControlliTelematici.Model;
using Libreria;
using Libreria.DataContext;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace ControlliTelematici.DataAccess
{
    /// <summary>
    /// Reads and writes the check programs (controllitelematici) and the contribution positions
    /// that the Uniemens check returns.
    /// </summary>
    public class ControlliTelematiciProvider
    {
        public ControlliTelematiciProvider()
        {
        }

        public ObservableCollection<Model.ControlliTelematici> GetControlli()
        {
            using (LibreriaFilesContext context = new LibreriaFilesContext())
            {
                ObservableCollection<Model.ControlliTelematici> lista = new ObservableCollection<Model.ControlliTelematici>();
                foreach (var record in context.controllitelematici.OrderBy(x => x.Codice))
                {
                    Model.ControlliTelematici item = new Model.ControlliTelematici();
                    GestioneDB.CopiaProprieta(record, item);
                    lista.Add(item);
                }
                return lista;
            }
        }

        public Model.ControlliTelematici GetControllo(string codice)
        {
            using (LibreriaFilesContext context = new LibreriaFilesContext())
            {
                Model.ControlliTelematici itemarec = null;
                Libreria.Model.controllitelematici record = context.controllitelematici.FirstOrDefault(x => x.Codice == codice);
                if (record != null)
                {
                    itemarec = new Model.ControlliTelematici();
                    GestioneDB.CopiaProprieta(record, itemarec);
                }
                return itemarec;
            }
        }

        /// <summary>
        /// Brings the check programs up to date with the published list: an existing code gets the
        /// new description, link and class names; a new code is added with its code as folder.
        /// </summary>
        public int AggiornaControlli(IEnumerable<JsonItem> lista)
        {
            int aggiornati = 0;
            using (LibreriaFilesContext context = new LibreriaFilesContext())
            {
                foreach (JsonItem item in lista.Where(x => !string.IsNullOrEmpty(x.codiceFornitura)))
                {
                    Libreria.Model.controllitelematici record = context.controllitelematici.FirstOrDefault(x => x.Codice == item.codiceFornitura);
                    if (record == null)
                    {
                        record = new Libreria.Model.controllitelematici { Codice = item.codiceFornitura, Cartella = item.codiceFornitura };
                        context.controllitelematici.Add(record);
                    }
                    record.Descrizione = item.descrizione;
                    record.UrlControllo = item.link;
                    record.ClasseControllo = item.mainControllo;
                    record.ClasseDiagnostico = item.mainDiagnostico;
                    aggiornati++;
                }
                context.SaveChanges();
            }
            return aggiornati;
        }

        internal void AggiornaCaratteristiche(string matricola, string csc, string ca)
        {
            using (var context = new LibreriaDBContext())
            {
                // Every body whose Matricola starts with the given one is updated; commas are
                // removed from the authorisation code.
                var query = context.aziendeenti.Where(x => x.Matricola.StartsWith(matricola));
                foreach (var item in query)
                {
                    item.Csc = csc;
                    item.CodAutorizzazione = ca.Replace(",", "");
                }
                context.SaveChanges();
            }
        }

        /// <summary>The studio's token for the InvioFacile platform (null when none is stored).</summary>
        internal string GetTokenInvioFacile(int idstudio)
        {
            using (var context = new LibreriaDBContext())
                return context.studio.Where(x => x.Id == idstudio).Select(x => x.tokenInvioFacile).FirstOrDefault();
        }
    }
}
