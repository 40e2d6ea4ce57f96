/*
 * Reads and writes the monthly revaluation coefficients in the krivalutzionetfr table and maps
 * each row to the observable RivalutazioneTFR model. Reads fill one ObservableCollection that the
 * instance keeps and hands out, so GetCoefficienti must run before GetCoefficiente can find
 * anything. Saves and deletes each open their own short-lived context and commit through
 * GestioneDB.Salvadati. An insert refused for a period that is already used leaves a message that
 * GetErroreProvider returns afterwards.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using RivalutazioneTFR.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace RivalutazioneTFR.DataAccess
{
    public class RivalutazioneTFRProvider
    {

        /// <summary>
        /// Every load clears and refills this same instance, so a caller still holding it sees the
        /// new rows without binding again.
        /// </summary>
        ObservableCollection<RivalutazioneTFR.Model.RivalutazioneTFR> rivalutazionitfr = new ObservableCollection<RivalutazioneTFR.Model.RivalutazioneTFR>();
        /// <summary>
        /// Reset at the start of each AggiornaCoefficiente and set only when an insert finds its
        /// year and month already taken.
        /// </summary>
        string erroreprovider = string.Empty;
        public RivalutazioneTFRProvider()
        {

        }

        /// <summary>
        /// Caricamento dei coefficienti dal DB
        /// </summary>
        void CaricaDati()
        {
            rivalutazionitfr.Clear();

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Newest first, by year and then by month within the year, so the first row is the
                // latest period.
                var query = context.krivalutzionetfr.OrderByDescending(x => x.Anno).ThenByDescending(x => x.Mese);
                foreach (krivalutzionetfr item in query)
                {
                    RivalutazioneTFR.Model.RivalutazioneTFR rivalutazione = new RivalutazioneTFR.Model.RivalutazioneTFR
                    {
                        Id = item.Id,
                        Anno = item.Anno,
                        Coefficiente = item.Coefficiente,
                        Indice = item.Indice,
                        Mese = item.Mese
                    };
                    rivalutazionitfr.Add(rivalutazione);
                }
            }
        }
        /// <summary>
        /// Searches only the cached list, not the database, so it returns null when no row matches
        /// or when the list has not been loaded yet.
        /// </summary>
        public RivalutazioneTFR.Model.RivalutazioneTFR GetCoefficiente(int anno, int mese)
        {
            RivalutazioneTFR.Model.RivalutazioneTFR rivalutazione = rivalutazionitfr.FirstOrDefault(x => x.Anno == anno && x.Mese == mese);
            if (rivalutazione == null)
                rivalutazione = null;
            return rivalutazione;
        }

        /// <summary>
        /// Ritorna tutti coefficienti di rivalutazione esistenti
        /// </summary>
        public ObservableCollection<RivalutazioneTFR.Model.RivalutazioneTFR> GetCoefficienti()
        {
            CaricaDati();
            return rivalutazionitfr;
        }

        /// <summary>
        /// Inserisce o aggiorna un coefficiente di rivalutazione
        /// </summary>
        /// <param name="item">Coefficiente da salvare</param>
        public bool AggiornaCoefficiente(RivalutazioneTFR.Model.RivalutazioneTFR item)
        {
            erroreprovider = string.Empty;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {

                krivalutzionetfr rivalutazionetfr = new krivalutzionetfr();
                // An item whose Id matches a row is updated in place; an Id with no row, such as 0
                // on a new item, goes to the insert path.
                rivalutazionetfr = context.krivalutzionetfr.FirstOrDefault(x => x.Id == item.Id);
                if (rivalutazionetfr == null)
                {
                    //Cerchiamo per Anno mese 
                    krivalutzionetfr esiste = context.krivalutzionetfr.FirstOrDefault(x => x.Anno == item.Anno && x.Mese == item.Mese);
                    // The period check runs only for inserts, so this path never adds a second row
                    // for the same year and month.
                    if (esiste == null)
                    {
                        rivalutazionetfr = new krivalutzionetfr();
                        // The entity is tracked before its fields are filled, and the assignments
                        // below still reach the insert because the context sends current values on
                        // save.
                        context.krivalutzionetfr.Add(rivalutazionetfr);
                    }
                    else
                    {
                        erroreprovider = "Coefficiente già esistente per il periodo indicato";
                        return false;
                    }

                }

                rivalutazionetfr.Anno = item.Anno;
                rivalutazionetfr.Coefficiente = item.Coefficiente;
                rivalutazionetfr.Indice = item.Indice;
                rivalutazionetfr.Mese = item.Mese;

                // A false result from Salvadati leaves erroreprovider empty, unlike the
                // duplicate-period case.
                var result = GestioneDB.Salvadati(context);
                Console.WriteLine(rivalutazionetfr.Coefficiente);
                return result;
            }
         }

        public void CancellaCoefficiente(RivalutazioneTFR.Model.RivalutazioneTFR item)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                krivalutzionetfr rivalutazionetfr = context.krivalutzionetfr.FirstOrDefault(x => x.Id == item.Id);
                // An Id with no row means there is nothing to delete, and the method returns
                // without saving.
                if (rivalutazionetfr == null)
                    return;
                context.Remove(rivalutazionetfr);
                GestioneDB.Salvadati(context);
            }
        }

        public string GetErroreProvider()
        {
            return erroreprovider;

        }

    }
}
