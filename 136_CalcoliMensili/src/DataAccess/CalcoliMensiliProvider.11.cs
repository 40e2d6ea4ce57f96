using System;
using System.Collections.ObjectModel;
using System.Linq;
using CalcoliMensili.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;

namespace CalcoliMensili.DataAccess
{
    public partial class CalcoliMensiliProvider
    {



        #region Incentivi
        void CalcolaIncentivoRIOC(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese,
            ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            using (LibreriaDBContext memlibreriadb = new LibreriaDBContext())
            {
                decimal incentivoannuo = 0;
                if (rapporto.IncentivoTipo == codiceincentivo) incentivoannuo = FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto);
                else if (rapporto.IncentivoTipo2 == codiceincentivo) incentivoannuo = FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto2);
                // The annual amount is divided by six and capped at 500. For example, 4200 gives
                // 700.00, which is capped to 500.
                incentivoannuo = FunzioniNumeriche.Arrotonda(incentivoannuo / 6M, 2);
                if (incentivoannuo > 500) incentivoannuo = 500;

                // These are earlier months of the same regime year. They are read lazily, so the
                // sums run before this month's row is saved.
                var rapportiincentivi = memlibreriadb.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese < annomese && x.Codice == codiceincentivo);

                // There is one row per relationship, regime year, yyyymm and code. A missing row
                // is created here and inserted only if it has no Id yet.
                var incentivo = memlibreriadb.rapportilavoroincentivi.FirstOrDefault(x => (x.IdRapportoLavoro == rapporto.Id) && x.Anno == anno && x.AnnoMese == annomese && x.Codice == codiceincentivo);
                if (incentivo == null)
                    incentivo = new rapportilavoroincentivi() { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = codiceincentivo };

                // The threshold is set only the first time a month row is computed. Recalculating
                // the same payslip keeps the stored value.
                if (FunzioniNumeriche.IsNullOrZero(incentivo.Soglia))
                {
                    incentivo.Soglia = incentivoannuo;
                    if (giornimese != 0)
                    {
                        // The monthly threshold is prorated on a 31-day basis. For example, 500 /
                        // 31 = 16.13, and 16.13 * 20 days = 322.60. It never exceeds the full
                        // monthly amount.
                        incentivo.Soglia = FunzioniNumeriche.Arrotonda(incentivoannuo / 31M, 2) * giornimese;
                        if (incentivo.Soglia > incentivoannuo)
                            incentivo.Soglia = incentivoannuo;
                    }
                }

                // Contributions build up on the stored row. Each run adds to ContributiPieni
                // rather than replacing it.
                incentivo.ContributiPieni = FunzioniNumeriche.AggiungiValore(incentivo.ContributiPieni, contributi);
                var importocorrente = incentivo.ImportoCorrente;
                var contributipieni = incentivo.ContributiPieni;
                var soglia = incentivo.Soglia;
                if (contributipieni < soglia)
                    soglia = contributipieni;
                // Only the part of min(threshold, contributions) not already granted is added, so
                // repeated runs never push ImportoCorrente past that limit.
                var incentivoaprezero = FunzioniNumeriche.ToDecimal(FunzioniNumeriche.SottraiValore(soglia, importocorrente));

                var incentivovalore = rapportiincentivi.Sum(x => x.ImportoCorrente);
                incentivovalore = FunzioniNumeriche.AggiungiValore(incentivovalore, rapportiincentivi.Sum(x => x.ImportoArretrati));
                decimal vz = 0;
                decimal? valore = vz;
                if (codiceincentivo == rapporto.IncentivoTipo)
                    valore = rapporto.IncentivoImporto;
                else
                    valore = rapporto.IncentivoImporto2;
                // Residual annual amount: the configured total minus what earlier months of this
                // year granted, including arrears, minus what this month already holds. If
                // negative, it is floored at zero.
                valore = FunzioniNumeriche.SottraiValore(valore, incentivovalore);
                valore = FunzioniNumeriche.SottraiValore(valore, incentivo.ImportoCorrente);

                if (valore < 0)
                {

                    decimal vx = 0;
                    valore = vx;
                }


                // This month's addition is further limited to the residual annual amount.
                if (incentivoaprezero > FunzioniNumeriche.ToDecimal(valore))
                    incentivoaprezero = FunzioniNumeriche.ToDecimal(valore);

                if (incentivoaprezero > 0)
                    incentivo.ImportoCorrente = FunzioniNumeriche.AggiungiValore(incentivo.ImportoCorrente, incentivoaprezero);
                if (incentivo.Id == 0)
                    memlibreriadb.rapportilavoroincentivi.Add(incentivo);
                GestioneDB.Salvadati(memlibreriadb);
                // The caller's total grows by the row's whole stored amount, not only by the
                // amount added in this run.
                incentivocorrente = incentivocorrente + FunzioniNumeriche.ToDecimal(incentivo.ImportoCorrente);
            }
        }

        internal void CalcoloIncentivoGI36(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino,
            int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {
            DateTime dataassunzione = rapporto.DataAssunzione;
            // A conversion to permanent replaces the hire date as the start of the window.
            if (FunzioniNumeriche.IsNullOrZero(rapporto.DataTrasformazioneTI) == false)
            {
                dataassunzione = (DateTime)rapporto.DataTrasformazioneTI!;
            }
            // The window ends the day before the third anniversary, or at dismissal if that is
            // earlier. For example, a start on 2021-03-15 ends on 2024-03-14.
            DateTime data36mesi = dataassunzione.AddYears(3).AddDays(-1);
            var dataterminerapporto = data36mesi;
            if ((FunzioniNumeriche.IsNullOrZero(rapporto.DataLicenziamento) == false) && (rapporto.DataLicenziamento < data36mesi))
            {
                dataterminerapporto = (DateTime)rapporto.DataLicenziamento!;
            }

            int annomesecorrente = annocorrente * 100 + mesecorrente;
            int annomseterminerapporto = dataterminerapporto.Year * 100 + dataterminerapporto.Month;
            if (annomesecorrente > annomseterminerapporto)
                return;
            // Regime year counts from 1 at the start date. For example, a start in 2021-05 gives
            // 2, as seen in 2022-06. Months before the anniversary month stay in the previous
            // year.
            int annoregimecorrente = annocorrente - dataassunzione.Year + 1;
            if (mesecorrente < dataassunzione.Month)
                annoregimecorrente -= 1;

            int incentivogiornicalcolabili = 0;

            // Contributions eligible for reduction are the social base times the reduction rate,
            // rounded to cents. For example, 2000.00 at 30 gives 600.00.
            decimal contributi = FunzioniNumeriche.Arrotonda(cedolino.Piede.ImponibilprineVane!.Value * cedolino.Piede.AliquotaRiduzioneL1902015!.Value / 100m, 2);
            if (codiceincentivo == "INDO")
                contributi = contributi - FunzioniNumeriche.ToDecimal(cedolino.Piede.DecontribuzioneSUD);

            // A month is split only when it is the anniversary month and the start day is not the
            // 1st. Otherwise the whole month belongs to one regime year, and days are prorated
            // only in the final month.
            if (mesecorrente != dataassunzione.Month || (mesecorrente == dataassunzione.Month && dataassunzione.Day == 1))
            {
                if (mesecorrente == dataterminerapporto.Month && annocorrente == dataterminerapporto.Year)
                    incentivogiornicalcolabili = dataterminerapporto.Day;

                CalcolaIncentivoGI36(codiceincentivo, rapporto, cedolino, annoregimecorrente, annomesecorrente, incentivogiornicalcolabili,
                   ref incentivocorrente, ref incentivocredito, contributi);
            }
            else
            {
                decimal contributiinizio = 0;
                decimal contributifine = 0;
                // The first part of a split month goes to the previous regime year. It is skipped
                // in the hire year itself, and also for "O" payslips that have no detraction days.
                if (annocorrente != dataassunzione.Year && (FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni) == false || cedolino.TipoCedolino.Tipo != "O"))
                {
                    incentivogiornicalcolabili = dataassunzione.Day - 1; //incentivo 1 mese
                    if (mesecorrente == dataterminerapporto.Month && annocorrente == dataterminerapporto.Year && dataterminerapporto.Day < dataassunzione.Day)
                        incentivogiornicalcolabili = dataterminerapporto.Day;
                    if (FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni))
                        contributiinizio = contributi;
                    else
                        contributiinizio = FunzioniNumeriche.Arrotonda(contributi * incentivogiornicalcolabili / (decimal)cedolino.GiorniDetrazioni!.Value, 2);

                    CalcolaIncentivoGI36(codiceincentivo, rapporto, cedolino, annoregimecorrente - 1, annomesecorrente, incentivogiornicalcolabili,
                   ref incentivocorrente, ref incentivocredito, contributiinizio);
                }


                // The second part runs from the start day to month end. With 30 days and start day
                // 11, that is 30 - 11 + 1 = 20 days.
                incentivogiornicalcolabili = DateTime.DaysInMonth(annocorrente, mesecorrente) - dataassunzione.Day + 1; //incentivo 2 mese
                // In a 29-day month one day less is counted.
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)
                    incentivogiornicalcolabili -= 1;
                // If the relationship ends before the anniversary day, nothing is left for the new
                // regime year. Only the first part, if any, was booked.
                if (mesecorrente == dataterminerapporto.Month && annocorrente == dataterminerapporto.Year && dataterminerapporto.Day < dataassunzione.Day)
                    return;
                if (mesecorrente == dataterminerapporto.Month && annocorrente == dataterminerapporto.Year && !(dataterminerapporto.Day < dataassunzione.Day))
                    incentivogiornicalcolabili = dataterminerapporto.Day - dataassunzione.Day + 1;

                // The second part takes whatever the first part did not. The two parts always add
                // up to the full contributi, so rounding never loses cents.
                contributifine = contributi - contributiinizio;
                CalcolaIncentivoGI36(codiceincentivo, rapporto, cedolino, annoregimecorrente, annomesecorrente, incentivogiornicalcolabili,
                     ref incentivocorrente, ref incentivocredito, contributifine);
            }


        }
        void CalcolaIncentivoGI36(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese,
            ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            decimal castrino = 100M;
            using (LibreriaDBContext memlibreriadb = new LibreriaDBContext())
            {
                var incentivo = memlibreriadb.rapportilavoroincentivi.FirstOrDefault(x => (x.IdRapportoLavoro == rapporto.Id) && x.Anno == anno && x.AnnoMese == annomese && x.Codice == codiceincentivo);
                if (incentivo == null)
                    incentivo = new rapportilavoroincentivi() { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = codiceincentivo };

                // The threshold is set only the first time a month row is computed. Recalculating
                // the same payslip keeps the stored value.
                if (FunzioniNumeriche.IsNullOrZero(incentivo.Soglia))
                {
                    // The full-month threshold scales with part-time. For example, at 75% it is
                    // 375.00.
                    incentivo.Soglia = FunzioniNumeriche.Arrotonda(500M * cedolino.PercentualePartTime!.Value / 100M, 2);
                    if (giornimese != 0)
                    {
                        // The prorated threshold is 16.13 per day times part-time. For example, 20
                        // days at 100% gives 322.60, capped at 500.
                        incentivo.Soglia = (1613M / 100) * giornimese * cedolino.PercentualePartTime! / castrino;
                        if (incentivo.Soglia > 500)
                            incentivo.Soglia = 500;
                    }
                }

                incentivo.ContributiPieni = FunzioniNumeriche.AggiungiValore(incentivo.ContributiPieni, contributi);
                var importocorrente = incentivo.ImportoCorrente;
                var contributipieni = incentivo.ContributiPieni;
                var soglia = incentivo.Soglia;
                if (contributipieni < soglia)
                    soglia = contributipieni;
                // Only the part of min(threshold, contributions) not already granted is added, so
                // repeated runs never push ImportoCorrente past that limit.
                var incentivoaprezero = FunzioniNumeriche.ToDecimal(FunzioniNumeriche.SottraiValore(soglia, importocorrente));

                if (incentivoaprezero > 0)
                    incentivo.ImportoCorrente = FunzioniNumeriche.AggiungiValore(incentivo.ImportoCorrente, incentivoaprezero);
                if (incentivo.Id == 0)
                    memlibreriadb.rapportilavoroincentivi.Add(incentivo);
                GestioneDB.Salvadati(memlibreriadb);
                // The caller's total grows by the row's whole stored amount, not only by the
                // amount added in this run.
                incentivocorrente = incentivocorrente + FunzioniNumeriche.ToDecimal(incentivo.ImportoCorrente);
            }

        }
        #endregion
        #region EG36
        internal void CalcoloIncentivoEG36(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino,
        int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {
            DateTime dataassunzione = rapporto.DataAssunzione;
            if (FunzioniNumeriche.IsNullOrZero(rapporto.DataTrasformazioneTI) == false)
            {
                dataassunzione = (DateTime)rapporto.DataTrasformazioneTI!;
            }
            // The window ends the day before the third anniversary, or at dismissal if that is
            // earlier. For example, a start on 2021-03-15 ends on 2024-03-14.
            DateTime data36mesi = dataassunzione.AddYears(3).AddDays(-1);
            var dataterminerapporto = data36mesi;
            if ((FunzioniNumeriche.IsNullOrZero(rapporto.DataLicenziamento) == false) && (rapporto.DataLicenziamento < data36mesi))
            {
                dataterminerapporto = (DateTime)rapporto.DataLicenziamento!;
            }

            int annomesecorrente = annocorrente * 100 + mesecorrente;
            int annomseterminerapporto = dataterminerapporto.Year * 100 + dataterminerapporto.Month;
            if (annomesecorrente > annomseterminerapporto)
                return;
            // Regime year counts from 1 at the start date. For example, a start in 2021-05 gives
            // 2, as seen in 2022-06. Months before the anniversary month stay in the previous
            // year.
            int annoregimecorrente = annocorrente - dataassunzione.Year + 1;
            if (mesecorrente < dataassunzione.Month)
                annoregimecorrente -= 1;

            int incentivogiornicalcolabili = 0;

            decimal contributi = FunzioniNumeriche.Arrotonda(cedolino.Piede.ImponibilprineVane!.Value * cedolino.Piede.AliquotaRiduzioneL1902015!.Value / 100m, 2);
            if (codiceincentivo == "ED23")
                contributi = contributi - FunzioniNumeriche.ToDecimal(cedolino.Piede.DecontribuzioneSUD);

            // A month is split only when it is the anniversary month and the start day is not the
            // 1st. Otherwise the whole month belongs to one regime year, and days are prorated
            // only in the final month.
            if (mesecorrente != dataassunzione.Month || (mesecorrente == dataassunzione.Month && dataassunzione.Day == 1))
            {
                if (mesecorrente == dataterminerapporto.Month && annocorrente == dataterminerapporto.Year)
                    incentivogiornicalcolabili = dataterminerapporto.Day;

                CalcolaIncentivoEG36(codiceincentivo, rapporto, cedolino, annoregimecorrente, annomesecorrente, incentivogiornicalcolabili,
                   ref incentivocorrente, ref incentivocredito, contributi);
            }
            else
            {
                decimal contributiinizio = 0;
                decimal contributifine = 0;
                // The first part of a split month goes to the previous regime year. It is skipped
                // in the hire year itself, and also for "O" payslips that have no detraction days.
                if (annocorrente != dataassunzione.Year && (FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni) == false || cedolino.TipoCedolino.Tipo != "O"))
                {
                    incentivogiornicalcolabili = dataassunzione.Day - 1; //incentivo 1 mese
                    if (mesecorrente == dataterminerapporto.Month && annocorrente == dataterminerapporto.Year && dataterminerapporto.Day < dataassunzione.Day)
                        incentivogiornicalcolabili = dataterminerapporto.Day;
                    if (FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni))
                        contributiinizio = contributi;
                    else
                        contributiinizio = FunzioniNumeriche.Arrotonda(contributi * incentivogiornicalcolabili / (decimal)cedolino.GiorniDetrazioni!.Value, 2);

                    CalcolaIncentivoEG36(codiceincentivo, rapporto, cedolino, annoregimecorrente - 1, annomesecorrente, incentivogiornicalcolabili,
                   ref incentivocorrente, ref incentivocredito, contributiinizio);
                }


                // The second part runs from the start day to month end. With 30 days and start day
                // 11, that is 30 - 11 + 1 = 20 days.
                incentivogiornicalcolabili = DateTime.DaysInMonth(annocorrente, mesecorrente) - dataassunzione.Day + 1; //incentivo 2 mese
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)
                    incentivogiornicalcolabili -= 1;
                if (mesecorrente == dataterminerapporto.Month && annocorrente == dataterminerapporto.Year && dataterminerapporto.Day < dataassunzione.Day)
                    return;
                if (mesecorrente == dataterminerapporto.Month && annocorrente == dataterminerapporto.Year && !(dataterminerapporto.Day < dataassunzione.Day))
                    incentivogiornicalcolabili = dataterminerapporto.Day - dataassunzione.Day + 1;

                // The second part takes whatever the first part did not. The two parts always add
                // up to the full contributi, so rounding never loses cents.
                contributifine = contributi - contributiinizio;
                CalcolaIncentivoEG36(codiceincentivo, rapporto, cedolino, annoregimecorrente, annomesecorrente, incentivogiornicalcolabili,
                     ref incentivocorrente, ref incentivocredito, contributifine);
            }


        }
        void CalcolaIncentivoEG36(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese,
            ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            decimal castrino = 100M;
            using (LibreriaDBContext memlibreriadb = new LibreriaDBContext())
            {
                var incentivo = memlibreriadb.rapportilavoroincentivi.FirstOrDefault(x => (x.IdRapportoLavoro == rapporto.Id) && x.Anno == anno && x.AnnoMese == annomese && x.Codice == codiceincentivo);
                if (incentivo == null)
                    incentivo = new rapportilavoroincentivi() { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = codiceincentivo };

                if (FunzioniNumeriche.IsNullOrZero(incentivo.Soglia))
                {
                    incentivo.Soglia = FunzioniNumeriche.Arrotonda(666.66M * cedolino.PercentualePartTime!.Value / 100M, 2);
                    if (giornimese != 0)
                    {
                        // The prorated threshold is 21.51 per day times part-time. For example, 20
                        // days at 50% gives 215.10, capped at 666.66.
                        incentivo.Soglia = (2151M / 100) * giornimese * cedolino.PercentualePartTime! / castrino;
                        if (incentivo.Soglia > 666.66M)
                            incentivo.Soglia = 666.66M;
                    }
                }

                incentivo.ContributiPieni = FunzioniNumeriche.AggiungiValore(incentivo.ContributiPieni, contributi);
                var importocorrente = incentivo.ImportoCorrente;
                var contributipieni = incentivo.ContributiPieni;
                var soglia = incentivo.Soglia;
                if (contributipieni < soglia)
                    soglia = contributipieni;
                var incentivoaprezero = FunzioniNumeriche.ToDecimal(FunzioniNumeriche.SottraiValore(soglia, importocorrente));

                if (incentivoaprezero > 0)
                    incentivo.ImportoCorrente = FunzioniNumeriche.AggiungiValore(incentivo.ImportoCorrente, incentivoaprezero);
                if (incentivo.Id == 0)
                    memlibreriadb.rapportilavoroincentivi.Add(incentivo);
                GestioneDB.Salvadati(memlibreriadb);
                incentivocorrente = incentivocorrente + FunzioniNumeriche.ToDecimal(incentivo.ImportoCorrente);
            }

        }
        #endregion
        #region TURI22
        internal void CalcoloIncentivoTURI(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino,
        int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {
            DateTime dataassunzione = rapporto.DataAssunzione;
            DateTime data6mesi = dataassunzione.AddMonths(3).AddDays(-1);
            if (FunzioniNumeriche.IsNullOrZero(rapporto.DataTrasformazioneTI) == false)
            {
                dataassunzione = (DateTime)rapporto.DataTrasformazioneTI!;
                data6mesi = dataassunzione.AddMonths(6).AddDays(-1);
            }

            // Only hires or conversions dated January to April 2022 qualify; any other start date
            // leaves the totals unchanged.
            if (dataassunzione.Year != 2022 || dataassunzione.Month > 4)
                return;

            int annomesecorrente = annocorrente * 100 + mesecorrente;
            int annomseterminerapporto = data6mesi.Year * 100 + data6mesi.Month;
            // Payslips before July 2022 or after the month holding data6mesi are skipped. Both
            // sides are compared as yyyymm integers, e.g. 2022-07 gives 202207.
            if (annomesecorrente < 202207 || annomesecorrente > annomseterminerapporto)
                return;
            int annoregimecorrente = 1;
            int incentivogiornicalcolabili = 0;

            decimal contributi = FunzioniNumeriche.Arrotonda(cedolino.Piede.ImponibilprineVane!.Value * cedolino.Piede.AliquotaRiduzioneL1902015!.Value / 100m, 2);
            contributi = contributi - FunzioniNumeriche.ToDecimal(cedolino.Piede.DecontribuzioneSUD);


            // A month is split only when it is the hire month and the start day is not the 1st.
            // Otherwise the whole month is one block, and days are prorated only in the final
            // month.
            if (mesecorrente != dataassunzione.Month || (mesecorrente == dataassunzione.Month && dataassunzione.Day == 1))
            {
                if (mesecorrente == data6mesi.Month && annocorrente == data6mesi.Year)
                    incentivogiornicalcolabili = data6mesi.Day;

                CalcolaIncentivoTURI(codiceincentivo, rapporto, cedolino, annoregimecorrente, annomesecorrente, incentivogiornicalcolabili,
                   ref incentivocorrente, ref incentivocredito, contributi);
            }
            else
            {
                decimal contributiinizio = 0;
                decimal contributifine = 0;
                if (annocorrente != dataassunzione.Year && (FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni) == false || cedolino.TipoCedolino.Tipo != "O"))
                {
                    incentivogiornicalcolabili = dataassunzione.Day - 1; //incentivo 1 mese
                    if (mesecorrente == data6mesi.Month && annocorrente == data6mesi.Year && data6mesi.Day < dataassunzione.Day)
                        incentivogiornicalcolabili = data6mesi.Day;
                    if (FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni))
                        contributiinizio = contributi;
                    else
                        contributiinizio = FunzioniNumeriche.Arrotonda(contributi * incentivogiornicalcolabili / (decimal)cedolino.GiorniDetrazioni!.Value, 2);

                    CalcolaIncentivoTURI(codiceincentivo, rapporto, cedolino, annoregimecorrente - 1, annomesecorrente, incentivogiornicalcolabili,
                   ref incentivocorrente, ref incentivocredito, contributiinizio);
                }


                incentivogiornicalcolabili = DateTime.DaysInMonth(annocorrente, mesecorrente) - dataassunzione.Day + 1; //incentivo 2 mese
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)
                    incentivogiornicalcolabili -= 1;
                if (mesecorrente == data6mesi.Month && annocorrente == data6mesi.Year && data6mesi.Day < dataassunzione.Day)
                    return;
                if (mesecorrente == data6mesi.Month && annocorrente == data6mesi.Year && !(data6mesi.Day < dataassunzione.Day))
                    incentivogiornicalcolabili = data6mesi.Day - dataassunzione.Day + 1;

                contributifine = contributi - contributiinizio;
                CalcolaIncentivoTURI(codiceincentivo, rapporto, cedolino, annoregimecorrente, annomesecorrente, incentivogiornicalcolabili,
                     ref incentivocorrente, ref incentivocredito, contributifine);
            }


        }
        void CalcolaIncentivoTURI(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese,
            ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            decimal castrino = 100M;
            using (LibreriaDBContext memlibreriadb = new LibreriaDBContext())
            {
                var incentivo = memlibreriadb.rapportilavoroincentivi.FirstOrDefault(x => (x.IdRapportoLavoro == rapporto.Id) && x.Anno == anno && x.AnnoMese == annomese && x.Codice == codiceincentivo);
                if (incentivo == null)
                    incentivo = new rapportilavoroincentivi() { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = codiceincentivo };

                if (FunzioniNumeriche.IsNullOrZero(incentivo.Soglia))
                {
                    incentivo.Soglia = FunzioniNumeriche.Arrotonda(671.66M * cedolino.PercentualePartTime!.Value / 100M, 2);
                    if (giornimese != 0)
                    {
                        // The prorated threshold is 21.66 per day times part-time. For example, 20
                        // days at 100% gives 433.20, capped at 671.66.
                        incentivo.Soglia = (2166M / 100) * giornimese * cedolino.PercentualePartTime! / castrino;
                        if (incentivo.Soglia > 671.66M)
                            incentivo.Soglia = 671.66M;
                    }
                }

                incentivo.ContributiPieni = FunzioniNumeriche.AggiungiValore(incentivo.ContributiPieni, contributi);
                var importocorrente = incentivo.ImportoCorrente;
                var contributipieni = incentivo.ContributiPieni;
                var soglia = incentivo.Soglia;
                if (contributipieni < soglia)
                    soglia = contributipieni;
                var incentivoaprezero = FunzioniNumeriche.ToDecimal(FunzioniNumeriche.SottraiValore(soglia, importocorrente));

                if (incentivoaprezero > 0)
                    incentivo.ImportoCorrente = FunzioniNumeriche.AggiungiValore(incentivo.ImportoCorrente, incentivoaprezero);
                if (incentivo.Id == 0)
                    memlibreriadb.rapportilavoroincentivi.Add(incentivo);
                GestioneDB.Salvadati(memlibreriadb);
                incentivocorrente = incentivocorrente + FunzioniNumeriche.ToDecimal(incentivo.ImportoCorrente);
            }
        }
        #endregion
        #region Sindacati
        /// <summary>
        /// Returns a detached copy of every configured union, so the caller can edit it after the
        /// context is disposed.
        /// </summary>
        internal ObservableCollection<Sindacati> GetSindacati()
        {
            ObservableCollection<Sindacati> sindacati = new ObservableCollection<Sindacati>();
            using (LibreriaDBContext memlibreriadb = new LibreriaDBContext())
            {
                foreach (var lsindacato in memlibreriadb.sindacati)
                {
                    Sindacati sindacato = new Sindacati();
                    GestioneDB.CopiaProprieta(lsindacato, sindacato);
                    sindacati.Add(sindacato);
                }
            }
            return sindacati;
        }
        #endregion
    }
}
