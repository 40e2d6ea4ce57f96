/*
 * Reads the activities of one company from LibreriaDBContext and copies them into Aziendeattivita
 * items, which the view model reloads whenever the current company changes.
 */
using Libreria.DataContext;
using Main;
using Microsoft.EntityFrameworkCore;
using NumerazioneFogli.Model;
using System.Collections.ObjectModel;
using System.Linq;

namespace NumerazioneFogli.DataAccess
{
    public class NumerazioneFogliProvider
    {
        public NumerazioneFogliProvider()
        { }
        public ObservableCollection<Aziendeattivita> CaricaAttivita(int idazienda)
        {
            ObservableCollection<Aziendeattivita> lista = new ObservableCollection<Aziendeattivita>();
            // An empty item with Id 0 always goes first, so the list is never empty;
            // ImpostaAzienda skips it by taking the first item with a non-zero Id.
            Aziendeattivita am = new Aziendeattivita();
            lista.Add(am);
            using (LibreriaDBContext vdc = new LibreriaDBContext())
            {
                // A null swAttivitaNoContabile counts as an accounting activity; only rows where
                // it is true are left out.
                var aziendeattivita = vdc.aziendeattivita.Include("aziendesedi").Where(x => x.IdAziende == idazienda && (x.swAttivitaNoContabile == null || x.swAttivitaNoContabile == false));
                foreach (var aziendeattivitafor in aziendeattivita)
                {
                    am = new Aziendeattivita();
                    am.Id = aziendeattivitafor.Id;
                    am.Codice = aziendeattivitafor.Codice;
                    am.Descrizione = aziendeattivitafor.Descrizione;
                    // When an activity has no linked office, IdAnagraficaSede stays 0.
                    if (aziendeattivitafor.aziendesedi != null)
                        am.IdAnagraficaSede = aziendeattivitafor.aziendesedi.IdAnagrafica;
                    lista.Add(am);
                }
            }
            return lista;
        }
    }
}
