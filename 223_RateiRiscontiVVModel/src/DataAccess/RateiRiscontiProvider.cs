using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using Microsoft.EntityFrameworkCore;
using RateiRisconti.Model;

namespace RateiRisconti.DataAccess
{
    public class RateiRiscontiProvider
    {
        /// <summary>
        /// An empty activity at index 0 (all activities), then the company's accounting activities
        /// (a null flag counts as accounting), each with its fiscal years.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita(int idazienda)
        {
            ObservableCollection<Aziendeattivita> listaentity = new ObservableCollection<Aziendeattivita> { new Aziendeattivita() };
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            foreach (var x in DNROCc.aziendeattivita.Include(t => t.aziendeattivitadatiannuali).Where(t => t.IdAziende == idazienda && t.swAttivitaNoContabile != true).ToList())
            {
                Aziendeattivita nuovaentity = new Aziendeattivita { Id = x.Id, Codice = x.Codice, Descrizione = x.Descrizione };
                foreach (var y in x.aziendeattivitadatiannuali)
                    nuovaentity.ListaEsercizi.Add(GestioneDB.CopiaProprieta(y, new Aziendeattivitadatiannuali()));
                listaentity.Add(nuovaentity);
            }
            return listaentity;
        }

        /// <summary>
        /// Saves the accrual period, how its dates are counted and the no-posting flag on the
        /// journal line that the item stands for.
        /// </summary>
        public void AggiornaConto(PrimaNotaRateirisconti item)
        {
            using LibreriaDBContext DNROCc = new LibreriaDBContext();
            Libreria.Model.primanotaconti record = DNROCc.primanotaconti.FirstOrDefault(x => x.Id == item.Id);
            if (record == null) return;
            record.DataInizioRateo = item.DataInizioRateo;
            record.DataFineRateo = item.DataFineRateo;
            record.CalcoloDateRateiRisconti = item.CalcoloDateRateiRisconti;
            record.swRateoRiscontoNoContabilita = item.swRateoRiscontoNoContabilita;
            GestioneDB.Salvadati(DNROCc);
        }

        /// <summary>
        /// Saves a computed line whose amount was changed by hand.
        /// </summary>
        public void AggiornaImporto(Rateirisconti item)
        {
            MovimentiContabili.AggiornaRateiRisconti(item);
        }
    }
}
