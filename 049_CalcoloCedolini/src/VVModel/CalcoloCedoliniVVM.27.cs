using System;
using System.ComponentModel;
using System.Linq;
using CalcoloCedolini.DataAccess;
using CalcoloCedolini.Model;
using LibreriaPaghe;
using LibreriaPaghe.CalcolaMinimi.Model;
using Main;
using Libreria;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        private decimal CalcoloRivalutazione(decimal kriv)
        {
            var produzione = Math.Round(DipendenteCorrente.Datiannuali.AccantonamentoAzienda.Value * (kriv - 1), 2);
            var anticipo = DatoStorico(StoricoCedolini, "AnticipiTfr");
            if (anticipo != 0)
            {
                // When any advance exists, the flat revaluation above is discarded and rebuilt
                // month by month: each advanced amount is revalued with bridator own month's
                // coefficient, and only what is left at the end gets kriv.
                produzione = 0;
                // calcolo per mese il progressivo
                var imponibile = DipendenteCorrente.Datiannuali.AccantonamentoAzienda.Value;
                // Only months before MeseCorrente are walked; the current month's advance is not
                // taken out of the base here.
                for (var mese = 1; mese < MeseCorrente; mese++)
                {
                    var rimo = Libreria.FunzioniNumeriche.ToDecimal(StoricoCedolini
                        .Where(x => x.MeseCompetenza == AnnoCorrente * 100 + mese).Sum(z => z.Piede.AnticipiTfr));
                    // An advance is capped at the base still left, so the base never goes negative
                    // and later months revalue only what remains.
                    if (rimo > imponibile) rimo = imponibile;
                    if (rimo != 0)
                    {
                        var coeff = DatiVigenti.CoefficientiRivalutazione[mese];
                        // A coefficient of 1 or less for the month falls back to 1 + 0.00125 per
                        // month, e.g. month 4 gives 1.005, so 1000 advanced then earns 5.00.
                        if (coeff <= 1)
                            coeff = 0.00125m * mese + 1;
                        produzione += Math.Round(rimo * (coeff - 1), 2);
                        imponibile -= rimo;
                    }
                }

                // The part never advanced is revalued with the full-period coefficient, e.g. base
                // 1000, 300 advanced, kriv 1.02 gives the monthly share plus 700 × 0.02 = 14.00.
                if (imponibile > 0)
                    produzione += Math.Round(imponibile * (kriv - 1), 2);
            }

            return produzione;
        }
        private decimal CalcoloRivalutazioneFT(decimal kriv)
        {
            var produzione = Math.Round(DipendenteCorrente.Datiannuali.AccantonamentoTesoreria.Value * (kriv - 1), 2);
            var anticipo = DatoStorico(StoricoCedolini, "AnticipiTfr");
            if (anticipo != 0)
            {
                produzione = 0;
                // calcolo per mese il progressivo
                var imponibile = DipendenteCorrente.Datiannuali.AccantonamentoTesoreria.Value;
                for (var mese = 1; mese < MeseCorrente; mese++)
                {
                    var rimo = Libreria.FunzioniNumeriche.ToDecimal(StoricoCedolini
                        .Where(x => x.MeseCompetenza == AnnoCorrente * 100 + mese && x.Piede.AnticipiTfr != null && x.Piede.AnticipiTfr != 0).Sum(z => z.Piede.QuotaRecuperataTesoreria));
                    if (rimo > imponibile) rimo = imponibile;
                    if (rimo != 0)
                    {
                        var coeff = DatiVigenti.CoefficientiRivalutazione[mese];
                        if (coeff <= 1)
                            coeff = 0.00125m * mese + 1;
                        produzione += Math.Round(rimo * (coeff - 1), 2);
                        imponibile -= rimo;
                    }
                }

                if (imponibile > 0)
                    produzione += Math.Round(imponibile * (kriv - 1), 2);
            }

            return produzione;
        }
        /// <summary>
        /// calcolo immediato
        /// </summary>
        private void CalcoloTfrTesoreria(string tipo, decimal? valorepassato)
        {
            CalcoloTfrTesoreria(tipo, valorepassato, 0);
        }

        private void CalcoloTfrTesoreria(string tipo, decimal? valorepassato, decimal residuoazienda)
        {
            // Any non-empty TipoPaghe makes the whole treasury calculation a no-op.
            if (!(string.IsNullOrEmpty(AttivitaCorrente.TipoPaghe)))
                return; // non versiamo in tesoreria gli org.Int.
            // A pay slip flagged for INPS treasury payment bypasses every other exit condition,
            // including a null or zero passed value.
            if (((!(DipendenteCorrente.EntePrevidenziale.swTfrTesoreria ?? false))
                || (DipendenteCorrente.RapportoLavoro.swEsenzioneTesoreria ?? false)
                || (valorepassato == null || valorepassato == 0m))
                && (!(CedolinoCorrente.swPagamentoTesoreriaInps ?? false))
            ) return;

            // altri dati devono arrivare passati giacchè qui li calcoliamo durante paghe, ma nel corso del calcolo non
            //  sono definitivi
            var accantonamentoprecedente = DipendenteCorrente.Datiannuali.AccantonamentoTesoreria ?? 0m;
            var produzione = DatoStorico(StoricoCedolini, "AccantonamentoTfrTesoreria");
            if (CedolinoCorrente.Piede.AccantonamentoTfrTesoreria != null) produzione += CedolinoCorrente.Piede.AccantonamentoTfrTesoreria.Value;
            if (CedolinoCorrente.Piede.RivalutazioneTesoreria != null) produzione += CedolinoCorrente.Piede.RivalutazioneTesoreria.Value;
            produzione += DatoStorico(StoricoCedolini, "ArretratiTesoreria");
            if (CedolinoCorrente.Piede.ArretratiTesoreria != null) produzione += CedolinoCorrente.Piede.ArretratiTesoreria.Value;
            var recuperi = DatoStorico(StoricoCedolini, "RecuperoTesoreria");
            if (CedolinoCorrente.Piede.RecuperoTesoreria != null) recuperi += CedolinoCorrente.Piede.RecuperoTesoreria.Value;
            var recuperitesoplus = DatoStorico(StoricoCedolini, "QuotaRecuperataTesoreria");
            // Balance held in the treasury: the opening amount plus this year's accruals,
            // revaluation and arrears, less recoveries already booked.
            accantonamentoprecedente = accantonamentoprecedente + (produzione) - recuperi - recuperitesoplus;
            // From here residuoazienda means the company's own share after taking out the treasury
            // balance; the two-argument overload passes 0, so it starts negative.
            residuoazienda -= accantonamentoprecedente;
            if (accantonamentoprecedente > 0)
            {
                var netto = valorepassato.Value;
                // The recovery is never more than the treasury balance.
                if (netto > accantonamentoprecedente)
                    netto = accantonamentoprecedente;
                if (tipo == "A")
                {
                    // For type "A", only the part of the passed value above the company's own
                    // share is taken from the treasury, capped at the treasury balance; if the
                    // company share is zero or negative, the whole capped amount is.
                    if (residuoazienda > 0)
                    {
                        if (valorepassato > residuoazienda)
                        {
                            var diff = Libreria.FunzioniNumeriche.ToDecimal(valorepassato) - residuoazienda;
                            if (diff > accantonamentoprecedente)
                                diff = accantonamentoprecedente;
                            CedolinoCorrente.Piede.QuotaRecuperataTesoreria = diff;
                        }
                    }
                    else
                        CedolinoCorrente.Piede.QuotaRecuperataTesoreria = netto;
                }
                else
                {
                    // When the balance exceeds the passed value, the surplus is taken out of this
                    // slip's accrual if the accrual can absorb it; otherwise the full balance is
                    // recovered.
                    if (accantonamentoprecedente > valorepassato)
                    {
                        var diff = accantonamentoprecedente - valorepassato.Value;
                        if (CedolinoCorrente.Piede.AccantonamentoTfrTesoreria > diff)
                            CedolinoCorrente.Piede.AccantonamentoTfrTesoreria -= diff;
                        else
                            netto = accantonamentoprecedente;
                    }
                    CedolinoCorrente.Piede.QuotaRecuperataTesoreria = netto;
                }

                // For slips paid by INPS, a recovery that is still empty falls back to the whole
                // opening treasury balance.
                if ((CedolinoCorrente.swPagamentoTesoreriaInps ?? false) && Libreria.FunzioniNumeriche.IsNullOrZero(CedolinoCorrente.Piede.QuotaRecuperataTesoreria) && !Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Datiannuali.AccantonamentoTesoreria))
                {
                    netto = DipendenteCorrente.Datiannuali.AccantonamentoTesoreria.Value;
                    CedolinoCorrente.Piede.QuotaRecuperataTesoreria = netto;
                }

                // la versione liquidata dall'inps non prevede incrementi automatici
                if ((CedolinoCorrente.swPagamentoTesoreriaInps ?? false) && netto != 0)
                    AggiungiVoceCorpoAutomatica("T", 9, netto, null);
            }
        }
        private void CalcoloSindacato(AppoggioImponibili appoggio)
        {
            // Cleared first, so a slip excluded from union deductions never keeps a value from an
            // earlier run.
            CedolinoCorrente.Piede.RitenuteSindacali = null;
            if (CedolinoCorrente.swEsclusioneTrattenuteSindacali ?? false) return;
            // From here until the percentage step, RitenuteSindacali holds the profile rate or
            // fixed amount, not yet the deduction. It stays null for slip types other than "O",
            // and for "A" unless forced, and then no deduction is made for any calculation type.
            if (CedolinitipiCorrente.Tipo == "O" || (CedolinitipiCorrente.Tipo == "A" && (DipendenteCorrente.RapportoLavoro.ProfiloSindacato.swForzaMensilitaAggiuntive ?? false)))
                CedolinoCorrente.Piede.RitenuteSindacali = DipendenteCorrente.RapportoLavoro.ProfiloSindacato.Valore;
            if (DipendenteCorrente.RapportoLavoro.ProfiloSindacato.TipoCalcolo != 0)
            {
                decimal imponibilesindacato = 0;
                switch (DipendenteCorrente.RapportoLavoro.ProfiloSindacato.TipoCalcolo)
                {
                    case 1: imponibilesindacato = CedolinoCorrente.Piede.Netto.Value; break; // netto
                    case 2: imponibilesindacato = appoggio.competenzelorde; break; // competenze lorde
                    case 3: imponibilesindacato = CedolinoCorrente.Piede.ImponibilprineVane.Value; break; // imponibile sociale
                    case 4: imponibilesindacato = CedolinoCorrente.Piede.ImponibileFiscale.Value; break; // imponibile fiscale
                    case 5: imponibilesindacato = appoggio.imponibilisociali[7, 1]; break; // solo mensilita aggiuntiva
                    case 6: imponibilesindacato = DipendenteCorrente.Buffer[35]; break; // quota mese x
                    case 7: // solo con mat.ore e retributive
                        imponibilesindacato = Math.Round((DipendenteCorrente.Minimi.Valori[0]
                                                          + DipendenteCorrente.Minimi.Valori[1])
                                                         * DipendenteCorrente.Buffer[98] / 100, 2);
                        // Scales the rounded base by Buffer[42] over a divisor of 26; the result
                        // is not rounded again, so it carries full decimal precision into the
                        // percentage below.
                        imponibilesindacato = imponibilesindacato / 26 * DipendenteCorrente.Buffer[42];
                        if (CedolinitipiCorrente.Tipo != "O") imponibilesindacato = 0;
                        break; // costruzione
                    case 8: // solo con mter.ore e retributive
                        imponibilesindacato = Math.Round((DipendenteCorrente.Minimi.Valori[0]
                                                          + DipendenteCorrente.Minimi.Valori[1])
                                                         * DipendenteCorrente.Buffer[98] / 100, 2);
                        if (!(CedolinitipiCorrente.Tipo == "O" || (CedolinitipiCorrente.Tipo == "A" && (DipendenteCorrente.RapportoLavoro.ProfiloSindacato.swForzaMensilitaAggiuntive ?? false)))) imponibilesindacato = 0;
                        break; // costruzione
                    case 9: // solo con mter.ore
                        imponibilesindacato = Math.Round(DipendenteCorrente.Minimi.Valori[0]
                                                         * DipendenteCorrente.Buffer[98] / 100, 2);
                        if (!(CedolinitipiCorrente.Tipo == "O" || (CedolinitipiCorrente.Tipo == "A" && (DipendenteCorrente.RapportoLavoro.ProfiloSindacato.swForzaMensilitaAggiuntive ?? false)))) imponibilesindacato = 0;
                        break; // costruzione
                    // Type 10 multiplies the profile value by the hours in Buffer[37], and the
                    // percentage step below is skipped for it.
                    case 10: CedolinoCorrente.Piede.RitenuteSindacali *= DipendenteCorrente.Buffer[37]; break; // valore fisso per n.ore
                    case 11: // elementi retributivi selezionati
                        foreach (var provavar in DipendenteCorrente.Minimi.ElementiRetributivi)
                        {

                            if (provavar.swAssoggettamentoSindacato ?? false)
                            {
                                // Indices 1–10 map to Valori[index − 1], and higher indices map to
                                // Valori[index − 3], so indices 11 and 12 are not valid.
                                if (provavar.IndiceCalcolo <= 10)
                                    imponibilesindacato += DipendenteCorrente.Minimi.Valori[provavar.IndiceCalcolo - 1];
                                else
                                    imponibilesindacato += DipendenteCorrente.Minimi.Valori[provavar.IndiceCalcolo - 3];
                            }
                        }

                        break;
                    // costruzioni cig
                    case 12: // solo con mat.ore e retributive+scatti contratto
                        // If no contract step element is configured, or the employee lacks it,
                        // steps count as zero.
                        decimal? scatti = 0;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(provider.DGpaghe.ElementoScatti))
                        {
                            var elu = DipendenteCorrente.Minimi.ElementiRetributivi.FirstOrDefault(z => z.Id == provider.DGpaghe.ElementoScatti);
                            if (elu != null)
                                scatti = elu.Valore;
                        }

                        imponibilesindacato = Math.Round((DipendenteCorrente.Minimi.Valori[0]
                                                          + DipendenteCorrente.Minimi.Valori[1]
                                                          + scatti.Value)
                                                         * DipendenteCorrente.Buffer[98] / 100, 2);
                        if (!(CedolinitipiCorrente.Tipo == "O" || (CedolinitipiCorrente.Tipo == "A" && (DipendenteCorrente.RapportoLavoro.ProfiloSindacato.swForzaMensilitaAggiuntive ?? false)))) imponibilesindacato = 0;
                        break; // costruzione
                }

                // For every type except 10, the value is applied as a percentage of the base, e.g.
                // base 2000 at 0.5 gives 10.00.
                if ((CedolinoCorrente.Piede.RitenuteSindacali != null) && (DipendenteCorrente.RapportoLavoro.ProfiloSindacato.TipoCalcolo != 10))
                    CedolinoCorrente.Piede.RitenuteSindacali = Math.Round(imponibilesindacato * CedolinoCorrente.Piede.RitenuteSindacali.Value / 100, 2);
            }

            // ritenuta pagamento diretto sott. per cig.
            if ((CedolinoCorrente.swRitenutaSindacaleCig ?? false) && CedolinoCorrente.Piede.RitenuteSindacali != null)
            {
                CedolinoCorrente.Piede.RitenuteSindacaliPagamentoDiretto = CedolinoCorrente.Piede.RitenuteSindacali;
                CedolinoCorrente.Piede.RitenuteSindacali = null;
            }

            if (CedolinoCorrente.Piede.RitenuteSindacali != null)
            {
                CedolinoCorrente.Piede.Trattenute = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.Trattenute, CedolinoCorrente.Piede.RitenuteSindacali);
                // Net pay is reduced here, after any base taken from Netto above has already been
                // read.
                CedolinoCorrente.Piede.Netto = CedolinoCorrente.Piede.Netto - CedolinoCorrente.Piede.RitenuteSindacali;
                CedolinoCorrente.IdSindacato = DipendenteCorrente.RapportoLavoro.ProfiloSindacato.IdSindacato;
            }
        }
    }
}
