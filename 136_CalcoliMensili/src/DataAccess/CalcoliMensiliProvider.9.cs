using System;
using System.Linq;
using CalcoliMensili.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;

namespace CalcoliMensili.DataAccess
{
    public partial class CalcoliMensiliProvider
    {
        internal void CalcoloIncentivoBIEN(Rapportilavoro rapporto, Cedolini cedolino, int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {
            var dtattuale = rapporto.DataAssunzione;
            if (!FunzioniNumeriche.IsNullOrZero(rapporto.DataTrasformazioneTI))
                dtattuale = rapporto.DataTrasformazioneTI.Value;
            // The window lasts two years less one day from the start date, cut short by an earlier
            // termination date.
            DateTime dtfineincentivo = dtattuale.AddYears(2).AddDays(-1);
            if (!FunzioniNumeriche.IsNullOrZero(rapporto.DataLicenziamento) && rapporto.DataLicenziamento < dtfineincentivo)
                dtfineincentivo = rapporto.DataLicenziamento.Value;
            // Year and month are packed as yyyymm so they compare as one integer, for example 2023
            // * 100 + 4 = 202304.
            int annomesecorrente = annocorrente * 100 + mesecorrente;
            int annomesefine = (dtfineincentivo.Year * 100) + dtfineincentivo.Month;
            if (annomesecorrente > annomesefine)
                return;
            // Incentive years count from the start date: starting 15 Mar 2022, March 2023 gives
            // 2023 - 2022 + 1 = 2, while February 2023 is lowered to 1.
            int annoincentivo = (annocorrente - dtattuale.Year) + 1;
            if (mesecorrente < dtattuale.Month)
                annoincentivo--;
            int giornimese = 0;
            // Only 40 percent of the reduced contributions counts toward this incentive.
            decimal contributi = FunzioniNumeriche.Arrotonda((cedolino.Piede.ImponibilprineVane.Value * cedolino.Piede.AliquotaRiduzioneL1902015.Value / 100) * 40 / 100, 2);
            // A month is split only when it is the anniversary month and the start day is not the
            // 1st; otherwise the whole month belongs to a single incentive year.
            if (mesecorrente != dtattuale.Month || mesecorrente == dtattuale.Month && dtattuale.Day == 1)
            {
                if (mesecorrente == dtfineincentivo.Month && annocorrente == dtfineincentivo.Year)
                    giornimese = dtfineincentivo.Day;
                this.CalcolaIncentivoBIEN(rapporto, cedolino, annoincentivo, annomesecorrente, giornimese, ref incentivocorrente, ref incentivocredito, contributi);
            }
            else
            {
                decimal contributi2 = 0;
                if (annocorrente != dtattuale.Year)
                {
                    giornimese = dtattuale.Day - 1;
                    if (mesecorrente == dtfineincentivo.Month && annocorrente == dtfineincentivo.Year && dtfineincentivo.Day < dtattuale.Day)
                        giornimese = dtfineincentivo.Day;
                    if (!FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni))
                        contributi2 = FunzioniNumeriche.Arrotonda(((contributi * giornimese) / cedolino.GiorniDetrazioni.Value), 2);
                    else
                        contributi2 = FunzioniNumeriche.Arrotonda(contributi, 2);
                    // The days before the anniversary day belong to the previous incentive year,
                    // so they are booked under annoincentivo - 1 with contributions prorated by
                    // those days over GiorniDetrazioni; with GiorniDetrazioni null or zero the
                    // full amount is used.
                    this.CalcolaIncentivoBIEN(rapporto, cedolino, annoincentivo - 1, annomesecorrente, giornimese, ref incentivocorrente, ref incentivocredito, contributi2);
                }
                giornimese = DateTime.DaysInMonth(annocorrente, mesecorrente) - dtattuale.Day + 1;
                // The 29-day month case removes one day from the partial-month count, so joining
                // on 10 Feb of a leap year gives 29 - 10 + 1 - 1 = 19 days.
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)  // il 29 febbraio conta 1 giorno in meno
                    giornimese -= 1;
                // If the incentive ends before the anniversary day of this month, nothing is left
                // for the new incentive year.
                if (mesecorrente == dtfineincentivo.Month && annocorrente == dtfineincentivo.Year && dtfineincentivo.Day < dtattuale.Day)
                    return;
                if (mesecorrente == dtfineincentivo.Month && annocorrente == dtfineincentivo.Year && !(dtfineincentivo.Day < dtattuale.Day))
                    giornimese = dtfineincentivo.Day - dtattuale.Day + 1;
                // The second half of a split month gets what the first half did not take, so the
                // two parts always add up to contributi; when no first half was booked,
                // contributi2 is zero and the whole amount goes here.
                contributi2 = contributi - contributi2;
                this.CalcolaIncentivoBIEN(rapporto, cedolino, annoincentivo, annomesecorrente, giornimese, ref incentivocorrente, ref incentivocredito, contributi2);
            }
        }

        /// <summary>
        /// Works out and saves the incentive for one month of one incentive year, and adds the
        /// stored amounts to the caller's running totals. Rows are keyed by contract, incentive
        /// year, yyyymm and code, so calling again for the same month adds contributi again to the
        /// existing row instead of creating a duplicate.
        /// </summary>
        private void CalcolaIncentivoBIEN(Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese, ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            int minimogiornate = 100;
            using (var ctx = new LibreriaDBContext())
            {
                // These are the earlier months of the same incentive year; their caps,
                // contributions and used amounts feed the cumulative checks below.
                var inc = ctx.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese < annomese && x.Codice == "BIEN");
                var incentivomese = ctx.rapportilavoroincentivi.FirstOrDefault(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese == annomese && x.Codice == "BIEN");
                if (incentivomese == null)
                    incentivomese = new rapportilavoroincentivi { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = "BIEN" };
                // The cap is set only once per row. A later call for the same month keeps the
                // stored cap, including any reduction made by the monthly limit below.
                if (FunzioniNumeriche.IsNullOrZero(incentivomese.Soglia))
                {
                    // The full monthly cap is scaled by the part-time percentage: at 50 percent it
                    // is 270.83 * 50 / 100 = 135.42.
                    incentivomese.Soglia = FunzioniNumeriche.Arrotonda(((decimal)270.83 * cedolino.PercentualePartTime.Value) / 100, 2);
                    if (giornimese != 0)
                    {
                        // In a partial month the cap is 8.9 per day scaled by part-time, then
                        // limited to the full monthly amount. For 10 days at 100 percent this
                        // gives 8.9 * 10 * 100 / 100 = 89.
                        incentivomese.Soglia = ((decimal)8.9) * giornimese * cedolino.PercentualePartTime / minimogiornate;
                        if (incentivomese.Soglia > (decimal)270.83)
                            incentivomese.Soglia = (decimal)270.83;
                    }
                }
                // Contributions add up across the calls for the same month, so both halves of a
                // split month count toward it.
                incentivomese.ContributiPieni = FunzioniNumeriche.AggiungiValore(incentivomese.ContributiPieni, contributi);
                var soglia_utilizzata = incentivomese.ImportoCorrente;
                var credito_utilizzato = incentivomese.CreditoUtilizzato;
                var soglia = inc.Sum(x => x.Soglia);
                soglia = FunzioniNumeriche.AggiungiValore(soglia, incentivomese.Soglia);
                var importo_max_utilizzabile = inc.Sum(x => x.ContributiPieni);
                importo_max_utilizzabile = FunzioniNumeriche.AggiungiValore(importo_max_utilizzabile, incentivomese.ContributiPieni);
                var importo_utilizzato = inc.Sum(x => x.ImportoCorrente);
                importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, inc.Sum(x => x.CreditoUtilizzato));
                importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, soglia_utilizzata);
                importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, credito_utilizzato);
                // In the first incentive year, amounts already recognised as arrears count as
                // used, so they lower the room that is left.
                if (anno == 1)
                {
                    if (rapporto.IncentivoTipo == "BIEN")
                        importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, rapporto.IncentivoArretrati);
                    else
                        importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, rapporto.IncentivoArretrati2);
                }
                // This is the cumulative room still left: the caps up to this month minus
                // everything already used, arrears included.
                var la_soglia = FunzioniNumeriche.ToDecimal(FunzioniNumeriche.SottraiValore(soglia, importo_utilizzato));
                if (la_soglia > 0)
                {
                    // The usable amount is limited by both the contributions still not offset and
                    // the cap room left.
                    var importo_da_utilizzare = FunzioniNumeriche.ToDecimal(importo_max_utilizzabile) - FunzioniNumeriche.ToDecimal(importo_utilizzato);
                    if (importo_da_utilizzare > 0)
                    {
                        if (importo_da_utilizzare > la_soglia)
                            importo_da_utilizzare = la_soglia;
                        var importo_del_mese = FunzioniNumeriche.ToDecimal(incentivomese.ImportoCorrente) + FunzioniNumeriche.ToDecimal(credito_utilizzato) + importo_da_utilizzare;
                        // Anything over this month's cap is recorded as credit used rather than as
                        // the current amount.
                        if (importo_del_mese > incentivomese.Soglia)
                        {
                            incentivomese.ImportoCorrente = incentivomese.Soglia;
                            incentivomese.CreditoUtilizzato = importo_del_mese - FunzioniNumeriche.ToDecimal(incentivomese.Soglia);
                        }
                        else
                            incentivomese.ImportoCorrente = importo_del_mese;
                        // The current amount can never be more than this month's contributions;
                        // any excess is moved to credit.
                        if (incentivomese.ImportoCorrente > incentivomese.ContributiPieni)
                        {
                            var credito = FunzioniNumeriche.SottraiValore(incentivomese.ImportoCorrente, incentivomese.ContributiPieni);
                            incentivomese.ImportoCorrente = incentivomese.ContributiPieni;
                            incentivomese.CreditoUtilizzato = FunzioniNumeriche.AggiungiValore(incentivomese.CreditoUtilizzato, credito);
                        }
                    }
                }
                //il calcolo deve essere corretto anche ad inizio anno
                var incentivo = ((decimal)270.83 * cedolino.PercentualePartTime.Value) / 100;
                decimal incentivo2 = FunzioniNumeriche.Arrotonda(incentivo, 2);
                // incentivocorrente already holds what earlier calls took this month, as in the
                // other half of a split month. Their total is held to one full part-time monthly
                // cap, and the same difference is taken off the stored cap so later months see the
                // reduced value.
                if (incentivomese.ImportoCorrente + incentivocorrente > incentivo2)
                {
                    var differenza = FunzioniNumeriche.ToDecimal(incentivomese.ImportoCorrente) + incentivocorrente - incentivo2;
                    incentivomese.ImportoCorrente = incentivomese.ImportoCorrente - differenza;
                    incentivomese.Soglia = incentivomese.Soglia - differenza;
                }
                if (incentivomese.Id == 0)
                    ctx.Add(incentivomese);
                // The row is saved before the totals are updated, so the caller's totals match
                // what was stored.
                GestioneDB.Salvadati(ctx);


                incentivocorrente += FunzioniNumeriche.ToDecimal(incentivomese.ImportoCorrente);
                incentivocredito += FunzioniNumeriche.ToDecimal(incentivomese.CreditoUtilizzato);
            }
        }

        internal void CalcoloIncentivoBSUD(Rapportilavoro rapporto, Cedolini cedolino, int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {
            var dtattuale = rapporto.DataAssunzione;
            if (!FunzioniNumeriche.IsNullOrZero(rapporto.DataTrasformazioneTI))
                dtattuale = rapporto.DataTrasformazioneTI.Value;
            // This window lasts one year less one day, so annoincentivo is always 1.
            DateTime dtfineincentivo = dtattuale.AddYears(1).AddDays(-1);
            if (!FunzioniNumeriche.IsNullOrZero(rapporto.DataLicenziamento) && rapporto.DataLicenziamento < dtfineincentivo)
                dtfineincentivo = rapporto.DataLicenziamento.Value;
            int annomesecorrente = annocorrente * 100 + mesecorrente;
            int annomesefine = (dtfineincentivo.Year * 100) + dtfineincentivo.Month;
            if (annomesecorrente > annomesefine)
                return;
            int annoincentivo = 1;
            int giornimese = 0;
            // Unlike BIEN, the full reduced contribution counts toward this incentive, with no 40
            // percent factor.
            decimal contributi = FunzioniNumeriche.Arrotonda((cedolino.Piede.ImponibilprineVane.Value * cedolino.Piede.AliquotaRiduzioneL1902015.Value / 100), 2);
            if (mesecorrente != dtattuale.Month || mesecorrente == dtattuale.Month && dtattuale.Day == 1)
            {
                if (mesecorrente == dtfineincentivo.Month && annocorrente == dtfineincentivo.Year)
                    giornimese = dtfineincentivo.Day;
                this.CalcolaIncentivoBSUD(rapporto, cedolino, annoincentivo, annomesecorrente, giornimese, ref incentivocorrente, ref incentivocredito, contributi);
            }
            else
            {
                decimal contributi2 = 0;
                // In a split month, only the days before the anniversary day are booked, and only
                // when the incentive did not start this calendar year and there are deduction days
                // or the payslip type is not "O". The remainder of that month is never booked
                // here.
                if (annocorrente != dtattuale.Year && (!FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni) || cedolino.TipoCedolino.Tipo != "O"))
                {
                    giornimese = dtattuale.Day - 1;
                    if (mesecorrente == dtfineincentivo.Month && annocorrente == dtfineincentivo.Year && dtfineincentivo.Day < dtattuale.Day)
                        giornimese = dtfineincentivo.Day;
                    if (FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni))
                        contributi2 = contributi;
                    else
                        contributi2 = FunzioniNumeriche.Arrotonda(((contributi * giornimese) / cedolino.GiorniDetrazioni.Value), 2);
                    this.CalcolaIncentivoBSUD(rapporto, cedolino, annoincentivo, annomesecorrente, giornimese, ref incentivocorrente, ref incentivocredito, contributi2);
                }
            }
        }

        private void CalcolaIncentivoBSUD(Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese, ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            int minimogiornate = 100;
            using (var ctx = new LibreriaDBContext())
            {
                var inc = ctx.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese < annomese && x.Codice == "BSUD");
                var incentivomese = ctx.rapportilavoroincentivi.FirstOrDefault(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese == annomese && x.Codice == "BSUD");
                if (incentivomese == null)
                    incentivomese = new rapportilavoroincentivi { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = "BSUD" };
                if (FunzioniNumeriche.IsNullOrZero(incentivomese.Soglia))
                {
                    incentivomese.Soglia = FunzioniNumeriche.Arrotonda(((decimal)671.66 * cedolino.PercentualePartTime.Value) / 100, 2);
                    if (giornimese != 0)
                    {
                        // In a partial month the cap is 22.08 per day scaled by part-time, limited
                        // to the full monthly 671.66.
                        incentivomese.Soglia = ((decimal)22.08) * giornimese * cedolino.PercentualePartTime / minimogiornate;
                        if (incentivomese.Soglia > (decimal)671.66)
                            incentivomese.Soglia = (decimal)671.66;
                    }
                }
                incentivomese.ContributiPieni = FunzioniNumeriche.AggiungiValore(incentivomese.ContributiPieni, contributi);
                var soglia_utilizzata = incentivomese.ImportoCorrente;
                var credito_utilizzato = incentivomese.CreditoUtilizzato;
                var soglia = inc.Sum(x => x.Soglia);
                soglia = FunzioniNumeriche.AggiungiValore(soglia, incentivomese.Soglia);
                var importo_max_utilizzabile = inc.Sum(x => x.ContributiPieni);
                importo_max_utilizzabile = FunzioniNumeriche.AggiungiValore(importo_max_utilizzabile, incentivomese.ContributiPieni);
                var importo_utilizzato = inc.Sum(x => x.ImportoCorrente);
                importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, inc.Sum(x => x.CreditoUtilizzato));
                importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, soglia_utilizzata);
                importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, credito_utilizzato);
                if (anno == 1)
                    importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, rapporto.IncentivoArretrati);
                // When the contract carries an amount for this incentive type, the cumulative cap
                // cannot go above it. The first matching slot wins.
                if ((rapporto.IncentivoTipo == "BSUD" || rapporto.IncentivoTipo == "D367") && FunzioniNumeriche.IsNullOrZero(rapporto.IncentivoImporto) == false && soglia > rapporto.IncentivoImporto)
                    soglia = rapporto.IncentivoImporto;
                else if ((rapporto.IncentivoTipo2 == "BSUD" || rapporto.IncentivoTipo2 == "D367") && FunzioniNumeriche.IsNullOrZero(rapporto.IncentivoImporto2) == false && soglia > rapporto.IncentivoImporto2)
                    soglia = rapporto.IncentivoImporto2;
                var la_soglia = FunzioniNumeriche.ToDecimal(FunzioniNumeriche.SottraiValore(soglia, importo_utilizzato));
                if (la_soglia > 0)
                {
                    var importo_da_utilizzare = FunzioniNumeriche.ToDecimal(importo_max_utilizzabile) - FunzioniNumeriche.ToDecimal(importo_utilizzato);
                    if (importo_da_utilizzare > 0)
                    {
                        if (importo_da_utilizzare > la_soglia)
                            importo_da_utilizzare = la_soglia;
                        var importo_del_mese = FunzioniNumeriche.ToDecimal(incentivomese.ImportoCorrente) + importo_da_utilizzare + FunzioniNumeriche.ToDecimal(credito_utilizzato);
                        if (importo_del_mese > incentivomese.Soglia)
                        {
                            incentivomese.ImportoCorrente = incentivomese.Soglia;
                            incentivomese.CreditoUtilizzato = importo_del_mese - FunzioniNumeriche.ToDecimal(incentivomese.Soglia);
                        }
                        else
                            incentivomese.ImportoCorrente = importo_del_mese;
                        if (incentivomese.ImportoCorrente > incentivomese.ContributiPieni)
                        {
                            var credito = FunzioniNumeriche.SottraiValore(incentivomese.ImportoCorrente, incentivomese.ContributiPieni);
                            incentivomese.ImportoCorrente = incentivomese.ContributiPieni;
                            incentivomese.CreditoUtilizzato = FunzioniNumeriche.AggiungiValore(incentivomese.CreditoUtilizzato, credito);
                        }
                    }
                }
                //il calcolo deve essere corretto anche ad inizio anno
                var incentivo = ((decimal)671.66 * cedolino.PercentualePartTime.Value) / 100;
                decimal incentivo2 = FunzioniNumeriche.Arrotonda(incentivo, 2);
                if (incentivomese.ImportoCorrente + incentivocorrente > incentivo2)
                {
                    var differenza = FunzioniNumeriche.ToDecimal(incentivomese.ImportoCorrente) + incentivocorrente - incentivo2;
                    incentivomese.ImportoCorrente = incentivomese.ImportoCorrente - differenza;
                    incentivomese.Soglia = incentivomese.Soglia - differenza;
                }
                if (incentivomese.Id == 0)
                    ctx.Add(incentivomese);
                GestioneDB.Salvadati(ctx);


                incentivocorrente += FunzioniNumeriche.ToDecimal(incentivomese.ImportoCorrente);
                incentivocredito += FunzioniNumeriche.ToDecimal(incentivomese.CreditoUtilizzato);
            }
        }

        internal void CalcoloIncentivoOCGI(Rapportilavoro rapporto, Cedolini cedolino, int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito, string qualifica3)
        {
            var dtattuale = rapporto.DataAssunzione;
            if (!FunzioniNumeriche.IsNullOrZero(rapporto.DataTrasformazioneTI))
                dtattuale = rapporto.DataTrasformazioneTI.Value;
            // The window lasts three years less one day; months are never split here, and only the
            // last month may be partial.
            DateTime dtfineincentivo = dtattuale.AddYears(3).AddDays(-1);
            if (!FunzioniNumeriche.IsNullOrZero(rapporto.DataLicenziamento) && rapporto.DataLicenziamento < dtfineincentivo)
                dtfineincentivo = rapporto.DataLicenziamento.Value;
            int annomesecorrente = annocorrente * 100 + mesecorrente;
            int annomesefine = (dtfineincentivo.Year * 100) + dtfineincentivo.Month;
            if (annomesecorrente > annomesefine)
                return;
            int annoincentivo = 1;
            int giornimese = 0;
            decimal alic_6095 = 100;
            // The contribution share is 100 percent for qualifica3 "I" and 50 percent for any
            // other value.
            if (qualifica3 != "I")
                alic_6095 = 50;
            decimal contributi = FunzioniNumeriche.Arrotonda((cedolino.Piede.ImponibilprineVane.Value * cedolino.Piede.AliquotaRiduzioneL1902015.Value / 100) * alic_6095 / 100, 2);
            if (mesecorrente == dtfineincentivo.Month && annocorrente == dtfineincentivo.Year)
                giornimese = dtfineincentivo.Day;
            this.CalcolaIncentivoOCGI(rapporto, cedolino, annoincentivo, annomesecorrente, giornimese, ref incentivocorrente, ref incentivocredito, contributi);
        }

    } //fine classe
} //fine namespace
