using CalcoloCedolini.Model;
using CalcoloCedolini.DataAccess;
using Libreria;
using System;
using System.ComponentModel;
using System.Linq;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Works out the employer top-up for one absence period and, for construction workers, the
        /// fund's surcharge and deduction. Results are written onto periodoeventicalcoli; tipo is
        /// the event type, "M" or "I".
        /// </summary>
        private void CalcoloIntegrazione(string tipo, Cedolinieventicalcoli periodoeventicalcoli, PeriodoEvento pec, LibreriaPaghe.CalcolaMinimi.Model.Minimi minimievento, decimal coefficientemensilizzazionegiornievento)
        {
            int integrazionebase = 1;
            Casseedili casseedili = new Casseedili();
            if (DipendenteCorrente.EnteEdile != null && DipendenteCorrente.EnteEdile.CassaEdile != null)
                casseedili = DipendenteCorrente.EnteEdile.CassaEdile;
            // When the employee's fund is loaded, these defaults are written onto that same
            // object, so missing percentages stay filled in for later reads. Otherwise they go
            // onto a local empty instance.
            if (casseedili.MaggiorazioneEdile == null) casseedili.MaggiorazioneEdile = 18.50M;
            if (casseedili.AccantonamentoEdile == null) casseedili.AccantonamentoEdile = 14.20M;
            if (casseedili.MaggiorazioneEdile490 == null) casseedili.MaggiorazioneEdile490 = 7.40M;
            if (casseedili.AccantonamentoEdile490 == null) casseedili.AccantonamentoEdile490 = 5.70M;
            if (casseedili.MaggiorazioneEdile91 == null) casseedili.MaggiorazioneEdile91 = 4.60M;
            if (casseedili.AccantonamentoEdile91 == null) casseedili.AccantonamentoEdile91 = 3.60M;
            decimal retribuzionefit = 0;
            decimal integrazionefit = 0;
            // Inizio Integrazione malattia azienda
            if (pec.PercentualeAzienda != 0 && periodoeventicalcoli.AssenzaLavoro != 0)
            {
                // Hourly employees ("O") use the hourly rate, everyone else the daily one. Any
                // extra top-up amount is spread with the contract's matching divisor and rounded
                // to cents before it is added.
                decimal retribuzioneint = 0;
                if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "O")
                {
                    retribuzioneint = minimievento.RetribuzioneOraria;
                    if (!DipendenteCorrente.Rapportolavorovarianti.AumentoIntegrazione.IsNullOrZero())
                    {
                        retribuzioneint += FunzioniNumeriche.Arrotonda((DipendenteCorrente.Rapportolavorovarianti.AumentoIntegrazione ?? 0) / (decimal)DipendenteCorrente.Contratto.DivisoreOrario, 2);
                    }
                    integrazionefit = Math.Round(retribuzioneint * pec.PercentualeAzienda / 100, 2);
                }
                else
                {
                    retribuzioneint = minimievento.RetribuzioneGiornaliera;
                    if (!DipendenteCorrente.Rapportolavorovarianti.AumentoIntegrazione.IsNullOrZero())
                    {
                        retribuzioneint += FunzioniNumeriche.Arrotonda((DipendenteCorrente.Rapportolavorovarianti.AumentoIntegrazione ?? 0) / (decimal)DipendenteCorrente.Contratto.DivisoreGiornaliero, 2);
                    }
                    integrazionefit = Math.Round(retribuzioneint * pec.PercentualeAzienda / 100, 2);
                    // For monthly employees the daily top-up is scaled by the coefficient passed
                    // in for this event's days. Rounding comes after scaling, so only one cent is
                    // lost.
                    if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M")
                        integrazionefit = Math.Round(integrazionefit * coefficientemensilizzazionegiornievento, 2);
                }

                // The coefficient grosses up the statutory benefit by the employee contribution
                // rate. Example: CtrLavoratore 10 gives 100 / 90 ≈ 1.1111, so a benefit of 90.00
                // becomes 100.00.
                decimal coefficientemoltiplicazione = 1;
                if (DipendenteCorrente.Qualifica.Contributi.CtrLavoratore != null)
                {
                    coefficientemoltiplicazione = 100 / (100 - DipendenteCorrente.Qualifica.Contributi.CtrLavoratore ?? 0);
                }

                // With no benefit amount, nothing is subtracted. The top-up is then the full
                // employer share.
                if (periodoeventicalcoli.ImportoIndennita != null)
                {
                    retribuzionefit = Math.Round((periodoeventicalcoli.ImportoIndennita ?? 0) * coefficientemoltiplicazione, 2);
                }
                else
                    retribuzionefit = 0;

                // Under profile "L" the stored amount is a total: daily top-up × absence days −
                // grossed-up benefit, with a multiplier of 1. Example: 50.00 × 3 − 110.00 = 40.00.
                // Other profiles store the daily amount and use the absence days as the
                // multiplier.
                if (DipendenteCorrente.Contratto.ProfiloIntegrazione.Tipo == "L")
                {
                    periodoeventicalcoli.ImportoIntegrazione = Math.Round(integrazionefit * (decimal)periodoeventicalcoli.AssenzaLavoro - retribuzionefit, 2);
                    periodoeventicalcoli.MoltiplicatoreIntegrazione = integrazionebase;
                }
                else
                {
                    periodoeventicalcoli.ImportoIntegrazione = integrazionefit;
                    periodoeventicalcoli.MoltiplicatoreIntegrazione = periodoeventicalcoli.AssenzaLavoro;
                }
            }
            // Fine Integrazione malattia azienda
            // EDILIZIA MALATTIA
            if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O" && DipendenteCorrente.EnteEdile != null &&
                periodoeventicalcoli.AssenzaLavoro != 0 && DipendenteCorrente.EnteEdile.CassaEdile.IdProvincia != 39)
            {
                // DataFine must have a value here. The cast throws if it is null.
                DateTime datafinepeem = (DateTime)periodoeventicalcoli.DataFine;
                // Days from the start of the event to the end of this period. For injuries this
                // picks the band: under 4, under 91, or 91 and over.
                int giornipartenzapec = (datafinepeem - EventoCorrente.DataInizio).Days;
                switch (tipo)
                {
                    // Sickness with sub-type "M" gets no fund surcharge here. Any values set
                    // earlier are kept.
                    case "M":
                        if (EventoCorrente.SottoTipo != "M")
                        {
                            // Surcharge and deduction are percentages of the hourly rate, rounded
                            // to cents. The absence days are the multiplier.
                            periodoeventicalcoli.ImportoIntegrazione = Math.Round(minimievento.RetribuzioneOraria * (decimal)(casseedili.MaggiorazioneEdile ?? 0) / 100, 2);
                            periodoeventicalcoli.MoltiplicatoreIntegrazione = periodoeventicalcoli.AssenzaLavoro;
                            if (!(casseedili.swEsclusioneAccantMalattia ?? false))
                            {
                                periodoeventicalcoli.ImportoTrattenuto = Math.Round(minimievento.RetribuzioneOraria * (decimal)(casseedili.AccantonamentoEdile ?? 0) / 100, 2);
                            }
                            // If the deduction is excluded and the province is 99, the surcharge
                            // is cleared too. Null here means "no line", which is different from
                            // zero.
                            if ((casseedili.swEsclusioneAccantMalattia ?? false) && casseedili.IdProvincia == 99)
                            {
                                periodoeventicalcoli.ImportoIntegrazione = null;
                                periodoeventicalcoli.MoltiplicatoreIntegrazione = null;
                            }
                            // Same clearing as above, but only for province 1 under licence "759".
                            // This check is done for sickness only.
                            if ((casseedili.swEsclusioneAccantMalattia ?? false) && casseedili.IdProvincia == 1 && InfoGlobali.LicenzaUso == "759")
                            {
                                periodoeventicalcoli.ImportoIntegrazione = null;
                                periodoeventicalcoli.MoltiplicatoreIntegrazione = null;
                            }
                        }
                        break;
                    case "I":
                        if (giornipartenzapec < 4)
                        {
                            periodoeventicalcoli.ImportoIntegrazione = Math.Round(minimievento.RetribuzioneOraria * (decimal)(casseedili.MaggiorazioneEdile ?? 0) / 100, 2);
                            periodoeventicalcoli.MoltiplicatoreIntegrazione = periodoeventicalcoli.AssenzaLavoro;
                            if (!(casseedili.swEsclusioneAccantMalattia ?? false))
                            {
                                periodoeventicalcoli.ImportoTrattenuto = Math.Round(minimievento.RetribuzioneOraria * (decimal)(casseedili.AccantonamentoEdile ?? 0) / 100, 2);
                            }
                            if ((casseedili.swEsclusioneAccantMalattia ?? false) && casseedili.IdProvincia == 99)
                            {
                                periodoeventicalcoli.ImportoIntegrazione = null;
                                periodoeventicalcoli.MoltiplicatoreIntegrazione = null;
                            }
                        }
                        else if (giornipartenzapec < 91)
                        {
                            periodoeventicalcoli.ImportoIntegrazione = Math.Round(minimievento.RetribuzioneOraria * (decimal)(casseedili.MaggiorazioneEdile490 ?? 0) / 100, 2);
                            periodoeventicalcoli.MoltiplicatoreIntegrazione = periodoeventicalcoli.AssenzaLavoro;
                            if (!(casseedili.swEsclusioneAccantMalattia ?? false))
                            {
                                periodoeventicalcoli.ImportoTrattenuto = Math.Round(minimievento.RetribuzioneOraria * (decimal)(casseedili.AccantonamentoEdile490 ?? 0) / 100, 2);
                            }
                            if ((casseedili.swEsclusioneAccantMalattia ?? false) && casseedili.IdProvincia == 99)
                            {
                                periodoeventicalcoli.ImportoIntegrazione = null;
                                periodoeventicalcoli.MoltiplicatoreIntegrazione = null;
                            }
                        }
                        else
                        {
                            periodoeventicalcoli.ImportoIntegrazione = Math.Round(minimievento.RetribuzioneOraria * (decimal)(casseedili.MaggiorazioneEdile91 ?? 0) / 100, 2);
                            periodoeventicalcoli.MoltiplicatoreIntegrazione = periodoeventicalcoli.AssenzaLavoro;
                            if (!(casseedili.swEsclusioneAccantMalattia ?? false))
                            {
                                periodoeventicalcoli.ImportoTrattenuto = Math.Round(minimievento.RetribuzioneOraria * (decimal)(casseedili.AccantonamentoEdile91 ?? 0) / 100, 2);
                            }
                            if ((casseedili.swEsclusioneAccantMalattia ?? false) && casseedili.IdProvincia == 99)
                            {
                                periodoeventicalcoli.ImportoIntegrazione = null;
                                periodoeventicalcoli.MoltiplicatoreIntegrazione = null;
                            }
                        }
                        break;
                }
            }
            // A negative total is floored to 0 for injuries, unless injury pay is being advanced.
            // Sickness totals may stay negative.
            if (!(AttivitaCorrente.swAnticipoInfortunio ?? false))
                if (tipo == "I" && periodoeventicalcoli.ImportoIntegrazione < 0)
                    periodoeventicalcoli.ImportoIntegrazione = 0;
            return;
        }

        /// <summary>
        /// Counts paid days per coefficient band for construction sickness or injury. It then
        /// prices each band into CalcoloEdilizia. Days from the start of the event up to datainizio
        /// only count towards the waiting period.
        /// </summary>
        private void CalcoloEventoEdilizia(DateTime datainizio, DateTime datafine)
        {
            decimal importogiornalierocoeff2 = 0;
            decimal integrazionegiornalierocoeff2 = 0;
            decimal importogiornaliero0 = 0;
            decimal integrazionegiornaliero0 = 0;
            // Reset first, so employees with TipoMalattia other than "O" end up with no
            // construction data at all.
            EventoCorrente.CalcoloEdilizia = null;
            if (DipendenteCorrente.Qualifica.TipoMalattia != "O")
                return;
            EventoCorrente.CalcoloEdilizia = new Cedolinieventiedilizia();
            EventoCorrente.CalcoloEdilizia.GiorniIndennizzati1 = 0;
            EventoCorrente.CalcoloEdilizia.GiorniIndennizzati2 = 0;
            EventoCorrente.CalcoloEdilizia.GiorniIndennizzati3 = 0;
            EventoCorrente.CalcoloEdilizia.GiorniNonIndennizzati = 0;
            provider.CaricaTrimestreEdilizia(DipendenteCorrente, EventoCorrente);
            bool contafestivi = false;
            int giornicarenza = 0;
            DateTime datacorrente = EventoCorrente.DataInizio;
            // The day counter starts at 1 on the first day of the event. For sub-types "P" and "R"
            // it goes on from GiorniPrecedenti, so bands follow the whole chain of events.
            int giornaliero = EventoCorrente.DataInizio.Subtract(EventoCorrente.DataInizio).Days + 1;
            if (EventoCorrente.GiorniPrecedenti != null && (EventoCorrente.SottoTipo == "P" || EventoCorrente.SottoTipo == "R")) giornaliero = giornaliero + (int)(EventoCorrente.GiorniPrecedenti ?? 0);
            int mese = EventoCorrente.DataInizio.Month;
            int indicegiorno = 0;
            while (datacorrente <= datafine)
            {
                bool escludigiorno = false;
                // Once the loop reaches datainizio, this stays true for the rest of the loop.
                // Earlier days only add to giornicarenza, and only while in band 1.
                if (datacorrente >= datainizio && datacorrente <= datafine) contafestivi = true;
                if (EventoCorrente.Tipo == "M")
                {
                    // Sickness bands by day number: 1–3 → 1, 4–20 → 3, 21–180 → 4, 181 and over →
                    // 5. Band 2 is never filled directly; it is set only by the adjustments below.
                    if (giornaliero < 4) indicegiorno = 1;
                    else if (giornaliero < 21) indicegiorno = 3;
                    else if (giornaliero < 181) indicegiorno = 4;
                    else indicegiorno = 5;
                    // Sundays and public holidays, including the patron saint's day, count as
                    // unpaid for sickness only. Injury counts every calendar day.
                    if (LibreriaPaghe.Varie.GiornoFestivo(datacorrente, AttivitaCorrente.GiornoPatrono) || datacorrente.DayOfWeek == DayOfWeek.Sunday) escludigiorno = true;
                    if (contafestivi)
                    {
                        if (escludigiorno)
                            EventoCorrente.CalcoloEdilizia.GiorniNonIndennizzati += 1;
                        else
                        {
                            AggiornaGiorniEdilizia(indicegiorno);
                        }
                    }
                    else
                    {
                        if (indicegiorno == 1) giornicarenza++;
                    }
                }
                else
                {
                    if (giornaliero < 4) indicegiorno = 1;
                    else if (giornaliero < 91) indicegiorno = 2;
                    else indicegiorno = 3;
                    if (contafestivi)
                    {
                        AggiornaGiorniEdilizia(indicegiorno);
                    }
                    else
                    {
                        if (indicegiorno == 1) giornicarenza++;

                    }
                }
                datacorrente = datacorrente.AddDays(1);
                // The counter only moves forward while days remain. At the end it equals the
                // number of the last day, not last + 1.
                if (datacorrente <= datafine) giornaliero++;
            }
            // Sickness waiting-period rules: up to limite1 (6) days, band-1 days move to band 0.
            // From limite3 days on (12, or the fund's GiorniMinimiCarenza), they move to band 2.
            if (EventoCorrente.Tipo == "M")
            {
                int limite1 = 6;
                int limite3 = 12;
                if (DipendenteCorrente.EnteEdile != null && DipendenteCorrente.EnteEdile.CassaEdile != null && DipendenteCorrente.EnteEdile.CassaEdile.GiorniMinimiCarenza != null)
                {
                    limite3 = (int)DipendenteCorrente.EnteEdile.CassaEdile.GiorniMinimiCarenza;
                }
                if (giornaliero >= limite3)
                {
                    EventoCorrente.CalcoloEdilizia.GiorniCoefficiente2 = EventoCorrente.CalcoloEdilizia.GiorniCoefficiente1;
                    EventoCorrente.CalcoloEdilizia.GiorniCoefficiente1 = null;
                }
                if (giornaliero > limite1)
                {
                    int giornidlimite2 = 0;
                    // Waiting days from an earlier part of the same event are added back, but only
                    // when this part starts before limite3.
                    if (datainizio > EventoCorrente.DataInizio)
                        giornidlimite2 = datainizio.Subtract(EventoCorrente.DataInizio).Days;
                    if (giornidlimite2 > 0 && giornidlimite2 < limite3)
                    {
                        if (giornaliero > limite3)
                        {
                            if (EventoCorrente.CalcoloEdilizia.GiorniCoefficiente2 == null)
                                EventoCorrente.CalcoloEdilizia.GiorniCoefficiente2 = 0;
                            EventoCorrente.CalcoloEdilizia.GiorniCoefficiente2 =
                                Libreria.FunzioniNumeriche.AggiungiValore( EventoCorrente.CalcoloEdilizia.GiorniCoefficiente2,giornicarenza);
                            // Band-2 days are paid here only as the difference between the band-2
                            // and band-1 daily rates. This happens only when more than limite1
                            // days came before this part.
                            if (giornidlimite2 > limite1)
                            {
                                decimal datacoeff2;
                                decimal integrazionecoeff2;
                                decimal datacoeff1;
                                decimal integrazionecoeff1;
                                ImportoEdilizia("M", 2, out datacoeff2, out integrazionecoeff2);
                                ImportoEdilizia("M", 1, out datacoeff1, out integrazionecoeff1);
                                EventoCorrente.CalcoloEdilizia.ImportoCoefficiente2 = Math.Round((datacoeff2 - datacoeff1) * (EventoCorrente.CalcoloEdilizia.GiorniCoefficiente2 ?? 0), 2);
                                EventoCorrente.CalcoloEdilizia.IntegrazioneCoefficiente2 = Math.Round((integrazionecoeff2 - integrazionecoeff1) * (EventoCorrente.CalcoloEdilizia.GiorniCoefficiente2 ?? 0), 2);
                            }
                        }
                        else if (giornidlimite2 <= limite1)
                            EventoCorrente.CalcoloEdilizia.GiorniCoefficiente1 = Libreria.FunzioniNumeriche.AggiungiValore(EventoCorrente.CalcoloEdilizia.GiorniCoefficiente1, giornicarenza);
                    }
                }
                else
                {
                    EventoCorrente.CalcoloEdilizia.GiorniCoefficiente0 = EventoCorrente.CalcoloEdilizia.GiorniCoefficiente1;
                    EventoCorrente.CalcoloEdilizia.GiorniCoefficiente1 = null;
                }
            }
            // Band 0 has a zero percentage, so only the top-up for rest days is valued.
            if (EventoCorrente.CalcoloEdilizia.GiorniCoefficiente0 != null)
            {
                ImportoEdilizia(EventoCorrente.Tipo, 0, out importogiornaliero0, out integrazionegiornaliero0);
                EventoCorrente.CalcoloEdilizia.IntegrazioneCoefficiente0 = Math.Round((EventoCorrente.CalcoloEdilizia.GiorniCoefficiente0 ?? 0) * integrazionegiornaliero0, 2);
            }
            Cedolinieventiedilizia ced = EventoCorrente.CalcoloEdilizia;
            int indice = 0;
            // Bands 1–5 are read by property name. Renaming any GiorniCoefficienteN,
            // IntegrazioneCoefficienteN or ImportoCoefficienteN property breaks this loop at run
            // time.
            for (int i = 1; i <= 5; i++)
            {
                int? giorni = (int?)ced.GetType().GetProperty("GiorniCoefficiente" + i.ToString("0")).GetValue(ced, null);
                decimal? integraz = (decimal?)ced.GetType().GetProperty("IntegrazioneCoefficiente" + i.ToString("0")).GetValue(ced, null);
                if (giorni != null)
                {
                    // Band 5 takes away the paid days already booked on periods starting 180 or
                    // more days into the event, so they are not paid twice.
                    if (i == 5)
                    {
                        foreach (Cedolinieventicalcoli ccal in EventoCorrente.ListaCalcoli)
                        {
                            if (((DateTime)ccal.DataInizio).Subtract(EventoCorrente.DataInizio).Days >= 180)
                                if (ccal.GiorniIndennizzati != null)
                                    giorni -= ccal.GiorniIndennizzati;
                        }
                        ced.GetType().GetProperty("GiorniCoefficiente" + i.ToString("0")).SetValue(ced, giorni, null);
                    }
                    if (giorni != 0)
                    {
                        ImportoEdilizia(EventoCorrente.Tipo, i, out importogiornalierocoeff2, out integrazionegiornalierocoeff2);
                        // A band whose daily top-up comes out as zero is dropped (set to null),
                        // not stored with zero days.
                        if (integrazionegiornalierocoeff2 != 0)
                        {
                            indice++;
                            // Bands 1 and 2 keep an amount already set by the difference step
                            // above. Bands 3 and over are always priced again.
                            if (i > 2 || !integraz.HasValue)
                            {
                                ced.GetType().GetProperty("ImportoCoefficiente" + i.ToString("0")).SetValue(ced, Math.Round((decimal)giorni * importogiornalierocoeff2, 2), null);
                                ced.GetType().GetProperty("IntegrazioneCoefficiente" + i.ToString("0")).SetValue(ced, Math.Round((decimal)giorni * integrazionegiornalierocoeff2, 2), null);
                            }
                            // Bands with a value are packed into
                            // GiorniIndennizzati/ImportoGiornaliero slots 1, 2, 3… in band order.
                            // The slot number need not match the band number.
                            ced.GetType().GetProperty("GiorniIndennizzati" + indice.ToString("0")).SetValue(ced, giorni, null);
                            ced.GetType().GetProperty("ImportoGiornaliero" + indice.ToString("0")).SetValue(ced, importogiornalierocoeff2, null);
                        }
                        else
                        {
                            ced.GetType().GetProperty("GiorniCoefficiente" + i.ToString("0")).SetValue(ced, null, null);
                        }
                    }
                }
            }

        }

        /// <summary>
        /// Adds one day to band "limite". A null count is treated as 0.
        /// </summary>
        private void AggiornaGiorniEdilizia(int limite)
        {
            string campo = "GiorniCoefficiente" + limite.ToString("0");
            int? giorni = (int?)EventoCorrente.CalcoloEdilizia.GetType().GetProperty(campo).GetValue(EventoCorrente.CalcoloEdilizia, null);
            if (giorni == null) giorni = 0;
            giorni += 1;
            EventoCorrente.CalcoloEdilizia.GetType().GetProperty(campo).SetValue(EventoCorrente.CalcoloEdilizia, giorni, null);
        }

        /// <summary>
        /// Returns the daily amount (valore1) and the daily amount plus rest-day top-up (valore2)
        /// for a band. Both are zero for any band not listed.
        /// </summary>
        private void ImportoEdilizia(string tipovalori, int tipovalore, out decimal valore1, out decimal valore2)
        {
            int integrazionebase = 1;
            Casseedili casseedili = new Casseedili();
            if (DipendenteCorrente.EnteEdile != null && DipendenteCorrente.EnteEdile.CassaEdile != null)
                casseedili = DipendenteCorrente.EnteEdile.CassaEdile;

            valore1 = 0;
            valore2 = 0;
            decimal totaleelementiretributivi = 0;
            // Pay elements 0, 1, 3 and 4 are summed when present. Element 2 is added only if the
            // fund sets swEdrInclusoPol.
            if (!DipendenteCorrente.Minimi.ElementiRetributivi[0].Valore.IsNullOrZero())
                totaleelementiretributivi = DipendenteCorrente.Minimi.ElementiRetributivi[0].Valore;
            if (DipendenteCorrente.Minimi.ElementiRetributivi.Count() > 1)
                totaleelementiretributivi += DipendenteCorrente.Minimi.ElementiRetributivi[1].Valore;
            if (DipendenteCorrente.Minimi.ElementiRetributivi.Count() > 3)
                totaleelementiretributivi += DipendenteCorrente.Minimi.ElementiRetributivi[3].Valore;
            if (DipendenteCorrente.Minimi.ElementiRetributivi.Count() > 4)
                totaleelementiretributivi += DipendenteCorrente.Minimi.ElementiRetributivi[4].Valore;
            if (casseedili.swEdrInclusoPol ?? false)
                totaleelementiretributivi += DipendenteCorrente.Minimi.ElementiRetributivi[2].Valore;

            decimal totalemaggiorazioni = 0;
            decimal totalemoltiplicazione = 0;
            decimal integrazionestagionale1 = 0.5M;
            decimal percentualestagione = 0;
            // The band-1 sickness share defaults to 0.5. The fund's CoefficienteCarenza replaces
            // it only when it is greater than 0 and less than 1.
            if (casseedili != null && casseedili.CoefficienteCarenza != null && casseedili.CoefficienteCarenza != 0 && casseedili.CoefficienteCarenza < integrazionebase)
                integrazionestagionale1 = (decimal)casseedili.CoefficienteCarenza;
            switch (tipovalori)
            {
                case "M":
                    if (!(casseedili.swEsclusioneIntegrazioneRiposi ?? false)) totalemaggiorazioni = 0.0495M;
                    // The sickness base is elements × 6 or × 6.66, depending on
                    // swMoltiplicatore40x6.
                    if ((casseedili.swMoltiplicatore40x6 ?? false)) totalemoltiplicazione = 6;
                    else totalemoltiplicazione = 6.66M;
                    {
                        switch (tipovalore)
                        {
                            case 0:
                                percentualestagione = 0;
                                break;
                            case 1:
                                percentualestagione = integrazionestagionale1;
                                if (casseedili.IdProvincia == 99)
                                    percentualestagione = 1;
                                break;
                            case 2:
                                percentualestagione = 1;
                                break;
                            case 3:
                                percentualestagione = 0.33M;
                                if (casseedili.IdProvincia == 99)
                                    percentualestagione = 0.3932M;
                                break;
                            case 4:
                                percentualestagione = 0.107M;
                                if (casseedili.IdProvincia == 99)
                                    percentualestagione = 0.1926M;
                                break;
                            case 5:
                                percentualestagione = 0.5M;
                                break;
                        }
                        // Example with elements 10.00, multiplier 6.66 and band 3 (0.33): valore1
                        // = 21.98. With the 0.0495 rest-day share, valore2 = 10 × 6.66 × 0.3795 =
                        // 25.27.
                        valore1 = Math.Round(totaleelementiretributivi * totalemoltiplicazione * percentualestagione, 2);
                        valore2 = Math.Round(totaleelementiretributivi * totalemoltiplicazione * (percentualestagione + totalemaggiorazioni), 2);
                    }
                    break;
                case "I":
                    switch (tipovalore)
                    {
                        case 1:
                        case 2:
                            // For injury band 1 in province 65, only the top-up is paid: elements
                            // × 6.66 × 0.4. For example, 10.00 gives 26.64.
                            if (casseedili.IdProvincia == 65 && tipovalore == 1)
                            {
                                valore1 = 0;
                                valore2 = Math.Round(totaleelementiretributivi * (decimal)6.66 * (decimal)0.4, 2);
                            }
                            else
                            {
                                if (!(casseedili.swEsclusioneIntegrazioneRiposi ?? false)) totalemaggiorazioni = 0.0198M;
                                totalemoltiplicazione = (decimal)5.71;
                                percentualestagione = (decimal)0.234;
                                valore1 = Math.Round(totaleelementiretributivi * totalemoltiplicazione * percentualestagione, 2);
                                valore2 = Math.Round(totaleelementiretributivi * totalemoltiplicazione * (percentualestagione + totalemaggiorazioni), 2);
                            }
                            break;
                        case 3:
                            if (!(casseedili.swEsclusioneIntegrazioneRiposi ?? false)) totalemaggiorazioni = 0.0124M;
                            totalemoltiplicazione = (decimal)5.71;
                            percentualestagione = (decimal)0.045;
                            valore1 = Math.Round(totaleelementiretributivi * totalemoltiplicazione * percentualestagione, 2);
                            valore2 = Math.Round(totaleelementiretributivi * totalemoltiplicazione * (percentualestagione + totalemaggiorazioni), 2);
                            break;
                    }
                    break;

            }
        }
    }
}
