/*
 * Counts, per calendar month, the room-days available in a date range and in the same range one
 * year earlier, after removing closed days and bookings with status CC, and also maps resource
 * typology ids to grouped codes. CaricaCamereDisponibili loads closures, bookings and rooms into
 * memory once. It then makes four passes over one shared list of CamereDisponibili rows keyed by
 * month and year: two add room capacity per open day and two subtract booked days. Prior-year
 * figures are filed under the following year, so each row holds both periods side by side.
 */
using AnticipoPrenotazioni.Model;
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace AnticipoPrenotazioni.DataAccess
{
    public partial class AnticipoPrenotazioniProvider
    {
        /// <summary>
        /// Maps a resource typology id to a grouped code: 11 to 15 for rooms and 21 to 24 for
        /// Antisap, with the units digit naming the kind of lodging. Any id not listed, 0 included,
        /// returns 0.
        /// </summary>
        private int TipoTipologia(int idTipologieRisorse)
        {
            int id = 0;
            switch (idTipologieRisorse)
            {
                // Two source ids can share a code: 43 and 50 both give 11.
                case 43:
                case 50:
                    id = 11; //Camera in Hotel
                    break;
                case 42:
                    id = 12; //Camera in OSF
                    break;
                case 44:
                    id = 13; //Camera in Apt
                    break;
                case 45:
                    id = 14; // Camera in Periodica
                    break;
                case 46:
                case 47:
                    id = 15; //Camera in Alloggio
                    break;
                case 48:
                    id = 21; //Antisap in Hotel
                    break;
                case 51:
                    id = 22; //Antisap in OSF
                    break;
                case 52:
                    id = 23; //Antisap in Apt
                    break;
                case 49:
                    id = 24; //Antisap in Periodica
                    break;
            }

            return id;
        }

        internal ObservableCollection<CamereDisponibili> CaricaCamereDisponibili(int idstruttura, DateTime dataInizio, DateTime dataFine,
            Tipologierisorse tipologiaFiltro)
        {
            // These are the same dates one year back. A 29 February date becomes 28 February,
            // because AddYears clamps to the last day of the month.
            DateTime dataInizioAP = dataInizio.AddYears(-1);
            DateTime dataFineAP = dataFine.AddYears(-1);

            ObservableCollection<CamereDisponibili> listcamereDisponibili = new ObservableCollection<CamereDisponibili>();

            using (var DNROC = new LibreriaDBContext())
            {
                // An idstruttura of 0 turns off the structure filter here and in the queries
                // below, so figures for every structure are combined. Closures are read once,
                // since each day of every pass tests them.
                List<Libreria.Model.strutturericettivechiusure> listchiusure = DNROC.strutturericettivechiusure.Where(Tper => (idstruttura == 0 || Tper.IdStrutturaRicettiva == idstruttura)).ToList();

                // Only bookings whose status is "CC" are subtracted. The date test keeps any
                // booking that overlaps the period, including on bridator first or last day.
                var listPrenotati = DNROC.prenotazionirisorse.Where(Tcam => Tcam.prenotazionidettaglio.prenotazioni.Stato == "CC" &&
                     (idstruttura == 0 || Tcam.risorse.IdStrutturaRicettiva == idstruttura) &&
                     (Tcam.DataInizio <= dataFine && Tcam.DataFine >= dataInizio)).ToList();

                // This repeats the booking query for the prior-year window, so those bookings can
                // later be removed from QuantitaAP.
                var listPrenotatiAP = DNROC.prenotazionirisorse.Where(Tcam => Tcam.prenotazionidettaglio.prenotazioni.Stato == "CC" &&
                        (idstruttura == 0 || Tcam.risorse.IdStrutturaRicettiva == idstruttura) &&
                        (Tcam.DataInizio <= dataFineAP && Tcam.DataFine >= dataInizioAP)).ToList();

                // Rooms of type C whose typology is not flagged for overbooking. A null flag
                // counts as not flagged.
                var listCamere = DNROC.risorse.Where(camere => (idstruttura == 0 || camere.IdStrutturaRicettiva == idstruttura) && camere.tipologierisorse.Tipo == "C"
                && ((camere.tipologierisorse.swOverbooking == null || camere.tipologierisorse.swOverbooking == false))).ToList();

                // With a filter, only rooms of the chosen typology add capacity.
                if (tipologiaFiltro != null)
                    listCamere = new List<risorse>(listCamere.Where(x => x.IdTipologieRisorse == tipologiaFiltro.Id));

                // This pass adds capacity for the requested period, both ends included: every day
                // not inside a closure adds one per room in service that day.
                for (DateTime giorno = dataInizio; giorno <= dataFine; giorno = giorno.AddDays(1))
                {
                    // A day inside any closure, ends included, adds nothing and does not create a
                    // month row.
                    if (listchiusure.Where(x => x.DataInizio <= giorno && x.DataFine >= giorno).FirstOrDefault() == null)
                    {
                        // For 30 March to 2 April 2024, the days go to rows (3, 2024) and (4,
                        // 2024).
                        CamereDisponibili c = listcamereDisponibili.Where(x => x.Mese == giorno.Month && x.Anno == giorno.Year).FirstOrDefault();

                        if (c == null)
                        {
                            c = new CamereDisponibili { Mese = giorno.Month, Anno = giorno.Year };
                            listcamereDisponibili.Add(c);
                        }

                        foreach (var cam in listCamere)
                        {
                            bool cameraLibera = true;

                            // A room's own start and end dates, when set, limit the days it
                            // counts; outside them the room adds nothing.
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(cam.DataInizio))
                            {
                                if (giorno < cam.DataInizio)
                                    cameraLibera = false;
                            }
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(cam.DataFine))
                            {
                                if (giorno > cam.DataFine)
                                    cameraLibera = false;
                            }

                            if (cameraLibera)
                                c.QuantitaAC++;
                        }
                    }
                }

                //Antisap
                for (DateTime giorno = dataInizio.AddYears(-1); giorno <= dataFine.AddYears(-1); giorno = giorno.AddDays(1))
                {
                    // This prior-year pass mirrors the one above on dates one year back, and
                    // checks the closure list against those past dates.
                    if (listchiusure.Where(x => x.DataInizio <= giorno && x.DataFine >= giorno).FirstOrDefault() == null)
                    {
                        // The row year is shifted forward one year, so 30 March 2023 lands in row
                        // (3, 2024), next to the current figure for March 2024.
                        CamereDisponibili c = listcamereDisponibili.Where(x => x.Mese == giorno.Month && x.Anno == giorno.AddYears(1).Year).FirstOrDefault();

                        if (c == null)
                        {
                            c = new CamereDisponibili { Mese = giorno.Month, Anno = giorno.AddYears(1).Year };
                            listcamereDisponibili.Add(c);
                        }

                        foreach (var cam in listCamere)
                        {
                            bool cameraLibera = true;

                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(cam.DataInizio))
                            {
                                if (giorno < cam.DataInizio)
                                    cameraLibera = false;
                            }

                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(cam.DataFine))
                            {
                                if (giorno > cam.DataFine)
                                    cameraLibera = false;
                            }

                            if (cameraLibera)
                                c.QuantitaAP++;
                        }
                    }
                }


                // Each booking removes one unit for every day it covers, both ends included, but
                // only on days inside the period that are not closed. A booking from 29 March to 1
                // April 2024, with the period starting 30 March, lowers March by 2 and April by 1.
                foreach (var cam in listPrenotati)
                {
                    for (DateTime giorno = (DateTime)cam.DataInizio; giorno <= (DateTime)cam.DataFine; giorno = giorno.AddDays(1))
                    {
                        bool cama = true;

                        // The query keeps any overlapping booking, so the days that fall outside
                        // the period are skipped here.
                        if (giorno < dataInizio || giorno > dataFine)
                            cama = false;

                        if (cama)
                        {
                            // Closed days were never counted as capacity, so they are not
                            // subtracted either.
                            if (listchiusure.Where(x => x.DataInizio <= giorno && x.DataFine >= giorno).FirstOrDefault() == null)
                            {
                                CamereDisponibili c = listcamereDisponibili.Where(x => x.Mese == giorno.Month && x.Anno == giorno.Year).FirstOrDefault();

                                if (c == null)
                                {
                                    c = new CamereDisponibili { Mese = giorno.Month, Anno = giorno.Year };
                                    listcamereDisponibili.Add(c);
                                }
                                c.QuantitaAC--;
                            }
                        }
                    }
                }


                // This is the same subtraction for the prior-year window, filed under year + 1 to
                // match the rows of the Antisap pass.
                foreach (var cam in listPrenotatiAP)
                {
                    for (DateTime giorno = (DateTime)cam.DataInizio; giorno <= (DateTime)cam.DataFine; giorno = giorno.AddDays(1))
                    {
                        bool cama = true;

                        if (giorno < dataInizioAP || giorno > dataFineAP)
                            cama = false;

                        if (cama)
                        {
                            if (listchiusure.Where(x => x.DataInizio <= giorno && x.DataFine >= giorno).FirstOrDefault() == null)
                            {
                                CamereDisponibili c = listcamereDisponibili.Where(x => x.Mese == giorno.Month && x.Anno == giorno.Year + 1).FirstOrDefault();

                                if (c == null)
                                {
                                    c = new CamereDisponibili { Mese = giorno.Month, Anno = giorno.Year + 1 };
                                    listcamereDisponibili.Add(c);
                                }
                                c.QuantitaAP--;
                            }
                        }
                    }
                }
            }

            // Rows appear in the order each month was first reached, and a new collection is built
            // on every call.
            return listcamereDisponibili;
        }
    }
}
