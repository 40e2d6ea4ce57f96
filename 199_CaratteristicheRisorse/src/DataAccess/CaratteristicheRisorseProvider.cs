/*
 * Reads, saves and deletes resource-characteristic rows through LibreriaDBContext and turns them
 * into bindable Caratteristicherisorse objects for the view model. Each method opens and disposes
 * its own context, so no state is kept between calls. Saving matches rows by Id and writes back
 * only Descrizione.
 */
using CaratteristicheRisorse.Model;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using Libreria;
using System.Collections.Generic;
using System.Linq;
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Windows;

namespace CaratteristicheRisorse.DataAccess
{
    public class CaratteristicheRisorseProvider
    {
        #region Costruttore
        public CaratteristicheRisorseProvider()
        {
        }
        #endregion

        #region Dati 
        
        /// <summary>
        /// Builds a new collection on each call. Every row of the caratteristicherisorse set goes,
        /// with a fresh model object, to GestioneDB.CopiaProprieta, and that object is then added.
        /// An empty table gives an empty collection, not null.
        /// </summary>
        private ObservableCollection<Caratteristicherisorse> CaricaCaratteristicheRisorse()
        {
            ObservableCollection<Caratteristicherisorse> listacaratteriticherisorse = new ObservableCollection<Caratteristicherisorse>();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                foreach (caratteristicherisorse SingleTipoUT in context.caratteristicherisorse)
                {
                    Caratteristicherisorse caratteriticaR = new Caratteristicherisorse();
                    GestioneDB.CopiaProprieta(SingleTipoUT, caratteriticaR);
                    listacaratteriticherisorse.Add(caratteriticaR);
                }
            }
            return listacaratteriticherisorse;
        }

        /// <summary>
        /// Public entry point used by the view model; it just forwards to the private loader.
        /// </summary>
        public ObservableCollection<Caratteristicherisorse> GetCaricaCaratteristicheRisorse()
        {
            return CaricaCaratteristicheRisorse();
        }

        /// <summary>
        /// Works as an upsert keyed on Id. If no row has that Id (for example a new item still at
        /// Id 0), a new row is added; otherwise the existing row is updated.
        /// </summary>
        public void AggiornaCaratteristicheRisorse(Caratteristicherisorse Tcaratteristicherisorse)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var DBRecord = context.caratteristicherisorse.FirstOrDefault(z => z.Id == Tcaratteristicherisorse.Id);
                if (DBRecord == null)
                {
                    DBRecord = new caratteristicherisorse();
                    context.caratteristicherisorse.Add(DBRecord);
                }
                DBRecord.Descrizione = Tcaratteristicherisorse.Descrizione;
                context.SaveChanges();

                // Copies the stored row's Id back into the caller's object after the save, so a
                // record created here can later be found again or deleted.
                Tcaratteristicherisorse.Id = DBRecord.Id;
            }
        }

        /// <summary>
        /// Removes the row with the same Id. If none exists, nothing is saved and no error is
        /// raised.
        /// </summary>
        public void CancellaCaratteristicheRisorse(Caratteristicherisorse Tcaratteristicherisorse)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var DBRecord = context.caratteristicherisorse.FirstOrDefault(z => z.Id == Tcaratteristicherisorse.Id);
                if (DBRecord != null)
                {
                    context.caratteristicherisorse.Remove(DBRecord);
                    context.SaveChanges();
                }
            }
        }
        #endregion
    }
}
