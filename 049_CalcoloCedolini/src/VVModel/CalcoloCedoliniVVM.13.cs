using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows;
using System.Collections.ObjectModel;
using System.ComponentModel;

using Libreria;
using CalcoloCedolini.Model;
using CalcoloCedolini.DataAccess;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM: INotifyPropertyChanged
    {
        /// <summary>
        /// Validates the current event's dates and returns the range to compute; on false the out
        /// values are MinValue and MaxValue and must not be used.
        /// </summary>
        private Boolean ControlloDateEventi(out DateTime datainizio, out DateTime datafine)
        {
            datainizio = DateTime.MinValue;
            datafine = DateTime.MaxValue;

            if (EventoCorrente.DataInizio == null)
            {
                MessageBox.Show("Manca la data di inizio evento",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
            if (EventoCorrente.DataInizio.Year < 2010)
            {
                MessageBox.Show("Data di inizio incorretta",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
            if (EventoCorrente.DataFine != null &&
            EventoCorrente.DataFine < EventoCorrente.DataInizio)
            {
                MessageBox.Show("Data fine evento errata",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }

            Boolean Errori = false;

            if (EventoCorrente.DataInizioCalcolo != null)
            {
                if (EventoCorrente.DataInizioCalcolo < EventoCorrente.DataInizio) Errori = true;

                if (EventoCorrente.DataFine != null)
                    if (EventoCorrente.DataInizioCalcolo > EventoCorrente.DataFine) Errori = true;

                if (EventoCorrente.DataFineCalcolo == null) Errori = true;

            }
            if (EventoCorrente.DataFineCalcolo != null)
            {
                if (EventoCorrente.DataFineCalcolo < EventoCorrente.DataInizio) Errori = true;

                if (EventoCorrente.DataFine != null)
                    if (EventoCorrente.DataFineCalcolo > EventoCorrente.DataFine) Errori = true;

                // Both calculation dates must be set together and in order; one without the other
                // is an error.
                if (EventoCorrente.DataInizioCalcolo == null || EventoCorrente.DataFineCalcolo < EventoCorrente.DataInizioCalcolo) Errori = true;
            }
            if (Errori == true)
            {
                MessageBox.Show("Controllare le date di calcolo",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }

            if (EventoCorrente.DataInizioCalcolo != null)
            {
                datainizio = (DateTime)EventoCorrente.DataInizioCalcolo;
                datafine = (DateTime)EventoCorrente.DataFineCalcolo;
            }
            else
            {

                // Without explicit calculation dates the range defaults to the current payroll
                // month, clipped to the event's own dates.
                InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out datainizio, out datafine);

                if (EventoCorrente.DataInizio > datafine || (EventoCorrente.DataFine != null && EventoCorrente.DataFine < datainizio))
                {
                    MessageBox.Show("L'evento non incide sul mese corrente",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    // Before returning false, the event's payslips are updated through the
                    // provider even though no range is produced.
                    provider.AggiornaCedoliniEvento(EventoCorrente);
                    return false;
                }

                if (datainizio < EventoCorrente.DataInizio) datainizio = EventoCorrente.DataInizio;
                if (EventoCorrente.DataFine != null && datafine > EventoCorrente.DataFine) datafine = (DateTime)EventoCorrente.DataFine;
            }
            return true;
        }

        /// <summary>
        /// Same checks as the overload above, but it returns the range split into one period per
        /// calendar month; an empty collection means a check failed and a message was already
        /// shown.
        /// </summary>
        private ObservableCollection<PeriodiEventiCalcoli> ControlloDateEventi()
        {
            ObservableCollection<PeriodiEventiCalcoli> nuoviperiodi = new ObservableCollection<PeriodiEventiCalcoli>();

            DateTime datainizio = DateTime.MinValue;
            DateTime datafine = DateTime.MaxValue;

            if (EventoCorrente.DataInizio == null)
            {
                MessageBox.Show("Manca la data di inizio evento",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return nuoviperiodi;
            }
            if (EventoCorrente.DataInizio.Year < 2010)
            {
                MessageBox.Show("Data di inizio incorretta",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return nuoviperiodi;
            }
            if (EventoCorrente.DataFine != null &&
            EventoCorrente.DataFine < EventoCorrente.DataInizio)
            {
                MessageBox.Show("Data fine evento errata",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return nuoviperiodi;
            }

            // With an offset calendar, missing calculation dates are filled from the calendar
            // month and clipped to the event; if the event lies outside that month the date is set
            // back to null, and the cross checks below then report it. These assignments change
            // EventoCorrente itself, not a copy.
            if (CedolinitipiCorrente.swCalendarioSfasato == true && (EventoCorrente.DataInizioCalcolo == null || EventoCorrente.DataFineCalcolo == null))
            {
                DateTime DataInizioMeseCalenario = DateTime.MinValue;
                DateTime DataFineMeseCalenario = DateTime.MaxValue;

                InfoGlobali.DateMese(MeseCalendario, AnnoCalendario, out DataInizioMeseCalenario, out DataFineMeseCalenario);
                if (EventoCorrente.DataInizioCalcolo == null)
                {
                    EventoCorrente.DataInizioCalcolo = DataInizioMeseCalenario;
                    if (EventoCorrente.DataInizioCalcolo < EventoCorrente.DataInizio)
                        EventoCorrente.DataInizioCalcolo = EventoCorrente.DataInizio;
                    if (EventoCorrente.DataInizioCalcolo > DataFineMeseCalenario)
                        EventoCorrente.DataInizioCalcolo = null;
                }
                if (EventoCorrente.DataFineCalcolo == null)
                {
                    EventoCorrente.DataFineCalcolo = DataFineMeseCalenario;
                    // When DataFine is null the comparison is false, so an open-ended event keeps
                    // the month's last day.
                    if (EventoCorrente.DataFineCalcolo > EventoCorrente.DataFine)
                        EventoCorrente.DataFineCalcolo = EventoCorrente.DataFine;
                    if (EventoCorrente.DataFineCalcolo < DataInizioMeseCalenario)
                        EventoCorrente.DataFineCalcolo = null;
                }
                   
                
            }

            Boolean Errori = false;

            if (EventoCorrente.DataInizioCalcolo != null)
            {
                if (EventoCorrente.DataInizioCalcolo < EventoCorrente.DataInizio) Errori = true;

                if (EventoCorrente.DataFine != null)
                    if (EventoCorrente.DataInizioCalcolo > EventoCorrente.DataFine) Errori = true;

                if (EventoCorrente.DataFineCalcolo == null) Errori = true;

            }
            if (EventoCorrente.DataFineCalcolo != null)
            {
                if (EventoCorrente.DataFineCalcolo < EventoCorrente.DataInizio) Errori = true;

                if (EventoCorrente.DataFine != null)
                    if (EventoCorrente.DataFineCalcolo > EventoCorrente.DataFine) Errori = true;

                if (EventoCorrente.DataInizioCalcolo == null || EventoCorrente.DataFineCalcolo < EventoCorrente.DataInizioCalcolo) Errori = true;
            }
            if (Errori == true)
            {
                MessageBox.Show("Controllare le date di calcolo",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return nuoviperiodi;
            }

            if (EventoCorrente.DataInizioCalcolo != null)
            {
                datainizio = (DateTime)EventoCorrente.DataInizioCalcolo;
                datafine = (DateTime)EventoCorrente.DataFineCalcolo;
            }
            else
            {

                InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out datainizio, out datafine);

                if (EventoCorrente.DataInizio > datafine || (EventoCorrente.DataFine != null && EventoCorrente.DataFine < datainizio))
                {
                    MessageBox.Show("L'evento non incide sul mese corrente",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    provider.AggiornaCedoliniEvento(EventoCorrente);
                    return nuoviperiodi;
                }

                if (datainizio < EventoCorrente.DataInizio) datainizio = EventoCorrente.DataInizio;
                if (EventoCorrente.DataFine != null && datafine > EventoCorrente.DataFine) datafine = (DateTime)EventoCorrente.DataFine;
            }

            if (datainizio.Month != datafine.Month || datainizio.Year != datafine.Year)
            {
                // Months are encoded as year*100+month so the range compares in calendar order,
                // e.g. March 2024 is 202403 and it sorts after 202312.
                Int32 meseinizio = (datainizio.Year * 100) + datainizio.Month;
                Int32 mesefine = (datafine.Year * 100) + datafine.Month;

                for (Int32 mese = meseinizio; mese <= mesefine; mese++)
                {

                    DateTime datainizioperiodo = new DateTime(mese / 100, mese % 100, 1);
                    // The first day of the next month minus one day gives the month's last day,
                    // including 28 or 29 days in February.
                    DateTime datafineperiodo = datainizioperiodo.AddMonths(1).AddDays(-1);

                    // Each monthly period is the full calendar month clipped to the event's span,
                    // so only the first and last periods can be partial months.
                    if (datainizioperiodo < datainizio) datainizioperiodo = datainizio;
                    if (datafineperiodo > datafine) datafineperiodo = datafine;

                    nuoviperiodi.Add(new PeriodiEventiCalcoli()
                    {
                        DataInizio = datainizioperiodo,
                        DataFine = datafineperiodo,
                    });

                    // The loop steps yyyymm as an integer, so after December it jumps to
                    // (year+1)*100, and the mese++ then lands on January of the next year; without
                    // this the loop would try months 13 to 99 and DateTime would throw. Example:
                    // 202312 becomes 202400, then 202401.
                    if (mese % 100 == 12) mese = ((mese / 100) + 1) * 100;

                }
            }
            else
            {
                nuoviperiodi.Add(new PeriodiEventiCalcoli()
                {
                    DataInizio = datainizio,
                    DataFine = datafine,
                });
            }
            return nuoviperiodi;
        }

        /// <summary>
        /// listaperiodi is passed by ref because it is rebuilt when sorted; callers must use the
        /// returned list.
        /// </summary>
        private void AggiungiIntegrazione(String tipo, ref List<PeriodoEvento> listaperiodi)
        {
            if (DipendenteCorrente.Contratto.ProfiloIntegrazione != null)
            {
                // Seniority counts the years since hiring, plus one once the hiring month has been
                // reached in the current year. Example: hired in June 2019, payroll in June 2024
                // gives 6, May 2024 gives 5.
                Int32 anzianita = AnnoCorrente - DipendenteCorrente.DataAssunzione.Year;
                if (MeseCorrente >= DipendenteCorrente.DataAssunzione.Month) anzianita += 1;

                Int32 igiorni = 0;

                // Duration in days, counting both ends; it stays 0 for an open-ended event, which
                // turns off the waiting-day rule below.
                if (FunzioniNumeriche.IsNullOrZero(EventoCorrente.DataFine) == false) igiorni = ((DateTime)EventoCorrente.DataFine).Subtract(EventoCorrente.DataInizio).Days + 1;

                Int32 giorniprec = 0;

                // Picks the profile with the smallest seniority threshold that is still at least
                // the employee's seniority, so each threshold works as an upper bound.
                Integrazioniprofili profilo = DipendenteCorrente.Contratto.ProfiloIntegrazione.Profili.Where(x => x.Tipo == tipo
                                                                                                            && x.Anzianita >= anzianita)
                                                                                                            .OrderBy(o => o.Anzianita)
                                                                                                            .FirstOrDefault();
                if (profilo != null)
                {
                    for (Int32 periodo = 1; periodo <= 5; periodo++)
                    {
                        // The profile has five numbered slots read by property name, so the
                        // properties PercentualePeriodoN and GiorniPeriodoN must exist for N from
                        // 1 to 5.
                        decimal percint = Convert.ToDecimal(profilo.GetType().GetProperty("PercentualePeriodo" + periodo.ToString()).GetValue(profilo, null));
                        Int32 giorni = Convert.ToInt16(profilo.GetType().GetProperty("GiorniPeriodo" + periodo.ToString()).GetValue(profilo, null));
                        if (percint != 0)
                        {
                            // A slot with a percentage but no day limit covers every remaining
                            // day, taken here as 999.
                            if (giorni == 0) giorni = 999;

                            // aggiungo periodo di evento del profilo
                            if (listaperiodi.Exists(x => x.FinoA == giorni) == false)
                            {
                                // The new boundary copies the first existing period that ends
                                // later, so it keeps that period's other settings; the list is
                                // then sorted again by FinoA.
                                PeriodoEvento precedente = listaperiodi.FirstOrDefault(x => x.FinoA > giorni);
                                PeriodoEvento add = new PeriodoEvento();
                                if (precedente != null) add = precedente.Clone() as PeriodoEvento;
                                add.FinoA = giorni;
                                listaperiodi.Add(add);
                                listaperiodi = new List<PeriodoEvento>(listaperiodi.OrderBy(o => o.FinoA));
                            }

                            // The percentage covers the periods ending after the previous slot's
                            // limit up to this slot's limit.
                            foreach (PeriodoEvento periodoint in listaperiodi.Where(x => x.FinoA > giorniprec && x.FinoA <= giorni))
                            {
                                // Periods whose body percentage is 30 keep their employer
                                // percentage.
                                if (periodoint.PercentualeEnte != 30)
                                    periodoint.PercentualeAzienda = percint;
                            }
                            // Waiting days: a closed event shorter than GiorniLimiteCarenza gets
                            // no employer top-up on the first period.
                            if (periodo == 1 && FunzioniNumeriche.IsNullOrZero(profilo.GiorniLimiteCarenza) == false && igiorni != 0 && igiorni < profilo.GiorniLimiteCarenza)
                            {
                                PeriodoEvento primoperiodo = listaperiodi.FirstOrDefault();
                                primoperiodo.PercentualeAzienda = 0;
                            }
                        }
                        // Updated even for empty slots, so a later slot starts after this slot's
                        // day limit.
                        giorniprec = giorni;
                    }
                }
                else
                {
                    MessageBox.Show("Attenzione manca il profilo di integrazione per questo tipo di evento.",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
            }
        }

    }
}
