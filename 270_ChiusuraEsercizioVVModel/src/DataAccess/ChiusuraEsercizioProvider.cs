/*
 * Reads and writes the closing and opening state of a company's fiscal years, and each method
 * opens a context that its using declaration disposes when the method ends. CaricaAttivita copies
 * activities and their yearly rows into model objects, so the view edits detached copies.
 * AggiornaAttivita writes one flag back by the yearly row's id.
 */
using ChiusuraEsercizio.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Linq;

namespace ChiusuraEsercizio.DataAccess
{
    public class ChiusuraEsercizioProvider
    {
        /// <summary>
        /// The company's accounting activities (a null flag counts as accounting), each with its
        /// fiscal years.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita(int idazienda)
        {
            ObservableCollection<Aziendeattivita> listaentity = new ObservableCollection<Aziendeattivita>();
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            // Include loads the yearly rows in the same query, and ToList ends the query before
            // the loop builds the copies.
            foreach (var x in DNROCc.aziendeattivita.Include(t => t.aziendeattivitadatiannuali).Where(t => t.IdAziende == idazienda && t.swAttivitaNoContabile != true).OrderBy(t => t.Codice).ToList())
            {
                Aziendeattivita nuovaentity = new Aziendeattivita { Id = x.Id, Codice = x.Codice, Descrizione = x.Descrizione };
                // Yearly rows are added in the order the database returns them, with no sort by
                // Anno.
                foreach (var y in x.aziendeattivitadatiannuali)
                    nuovaentity.ListaEsercizi.Add(GestioneDB.CopiaProprieta(y, new Aziendeattivitadatiannuali()));
                listaentity.Add(nuovaentity);
            }
            return listaentity;
        }

        /// <summary>
        /// Sets the closing ("C") or opening ("A") flag of one year of an activity.
        /// </summary>
        public void AggiornaAttivita(int iddatiannuali, string chiusuraapertura, bool effettuata)
        {
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            // First throws when no yearly row has this id, so the id should come from a loaded
            // row.
            var datiannuali = DNROCc.aziendeattivitadatiannuali.First(x => x.Id == iddatiannuali);
            // Any value other than "C", including null, sets the opening flag.
            if (chiusuraapertura == "C")
                datiannuali.ChiusuraEffettuata = effettuata;
            else
                datiannuali.AperturaEffettuata = effettuata;
            DNROCc.SaveChanges();
        }
    }
}
