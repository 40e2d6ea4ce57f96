/*
 * Reads billing points and booking data through LibreriaDBContext. Two methods list a resource's
 * billing points joined with their type description, and one of them keeps only the points that
 * ControlloDisponibilita accepts for a period. Another method tells whether a booking with a given
 * customer and voucher exists outside state CA, and the last returns the housekeeping change
 * types. Each method opens and disposes its own context, so they share no state and need no call
 * order.
 */
using Libreria;
using Libreria.DataContext;
using static Libreria.GestioneDB;
using Prenotazioni.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace Prenotazioni.DataAccess
    {
    public partial class PrenotazioniProvider
        {

        /// <summary>
        /// Returns the billing points of resource idrisorsa that have a type, since the inner join
        /// also drops points whose type id has no tipipuntiaddebito row. Only Id, Codice and the
        /// type description are filled, and an unknown resource gives an empty collection.
        /// </summary>
        internal ObservableCollection<Puntiaddebito> CaricaListaPDA(int idrisorsa)
            {
            ObservableCollection<Puntiaddebito> lt = new ObservableCollection<Puntiaddebito>();
            using (var dbContext = new LibreriaDBContext())
                {
                var list = from TPA in dbContext.puntiaddebito
                           join Ttipipa in dbContext.tipipuntiaddebito on TPA.IdTipiPuntiAddebito equals Ttipipa.Id
                           where (TPA.IdRisorse == idrisorsa)  && (TPA.IdTipiPuntiAddebito != null)
                           select new { puntiaddebito = TPA, descriztipipa = Ttipipa.Descrizione };

                foreach (var l in list)
                    {
                    Puntiaddebito pda = new Puntiaddebito();
                    pda.Id = l.puntiaddebito.Id;
                    pda.Codice = l.puntiaddebito.Codice;
                    pda.TipoPDA = new Tipipuntiaddebito();
                    pda.TipoPDA.Descrizione = l.descriztipipa;

                    lt.Add(pda);
                    }
                }

            return lt;
            }

        /// <summary>
        /// Returns true as soon as one booking matches the customer, the voucher and a state other
        /// than "CA"; the matching row itself is not returned.
        /// </summary>
        internal bool TrovaModificata(int? idClifor, string voucher)
            {
            bool found = false;

            using (var dbContext = new LibreriaDBContext())
                {
                var prenot = dbContext.prenotazioni.FirstOrDefault(x => x.IdClifor == idClifor && x.Voucher == voucher && x.Stato !="CA");
                if (prenot != null) found = true;
                }

            return found;
            }


        internal ObservableCollection<Prenotazioni.Model.Housekeepingtipicambio> GetTipiCambio()
            {
            ObservableCollection<Prenotazioni.Model.Housekeepingtipicambio> lt = new ObservableCollection<Prenotazioni.Model.Housekeepingtipicambio>();

            lt.Clear();

            // A default-valued entry goes in first, so the list always starts with one blank item
            // ahead of the stored change types, and an empty table still yields a list of one.
            Prenotazioni.Model.Housekeepingtipicambio nr = new Prenotazioni.Model.Housekeepingtipicambio();
            lt.Add(nr);

            using (var dbContext = new LibreriaDBContext())
                {
                foreach (var sito in dbContext.housekeepingtipicambio)
                    {
                    Prenotazioni.Model.Housekeepingtipicambio lt1 = new Prenotazioni.Model.Housekeepingtipicambio();
                    GestioneDB.CopiaProprieta(sito, lt1);
                    lt.Add(lt1);
                    }
                }

            return lt;
            }

        /// <summary>
        /// Runs the same query as CaricaListaPDA, but keeps a point only when
        /// ControlloDisponibilita accepts it for the resource, the datini–datfin range,
        /// prerisorsa.Pasto and prerisorsa.Id.
        /// </summary>
        internal ObservableCollection<Prenotazioni.Model.Puntiaddebito> CaricaPDADisponbili(Prenotazionirisorse prerisorsa, DateTime datini, DateTime datfin)
            {
            ObservableCollection<Puntiaddebito> lt = new ObservableCollection<Puntiaddebito>();
            using (var dbContext = new LibreriaDBContext())
                {
                var list = from TPA in dbContext.puntiaddebito
                           join Ttipipa in dbContext.tipipuntiaddebito on TPA.IdTipiPuntiAddebito equals Ttipipa.Id
                           where (TPA.IdRisorse == prerisorsa.IdRisorsa) && (TPA.IdTipiPuntiAddebito != null)
                           select new { puntiaddebito = TPA, descriztipipa = Ttipipa.Descrizione };

                foreach (var l in list)
                    {
                    // The availability check runs once for each candidate point while the query
                    // results are being read, so a resource with n typed points costs n checks.
                    if (ControlloDisponibilita(prerisorsa.IdRisorsa, l.puntiaddebito.Id, datini, datfin, prerisorsa.Pasto, prerisorsa.Id))
                        {

                        Puntiaddebito pda = new Puntiaddebito();
                        pda.Id = l.puntiaddebito.Id;
                        pda.Codice = l.puntiaddebito.Codice;
                        pda.TipoPDA = new Tipipuntiaddebito();
                        pda.TipoPDA.Descrizione = l.descriztipipa;
                        lt.Add(pda);
                        }

                    }
                }

            return lt;
            }

}
}
