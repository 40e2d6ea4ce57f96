using CalcoloCedolini.Model;
using GestioneAnagrafica;
using Libreria;
using Main;
using Presenze;
using System;
using System.ComponentModel;
using System.Windows.Controls;
using LibreriaPaghe;
using Microsoft.EntityFrameworkCore;
using CalcoloCedolini.Resources;
using Controlli;
using Microsoft.EntityFrameworkCore.Storage;
using CalcoloCedolini.ViewModel;
using System.Transactions;
using System.Windows;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        private void CalcoloFiscaleMensile(AppoggioImponibili appoggio, NucleoFamiliare nucleofamiliare)
        {

            // Flat rate applied to item 8 for payroll type "P".
            int wMmobPercScaglione = 20;
            // Full-time percentage used to tell full-time months from part-time months.
            int wBase100 = 100;

            if (AttivitaCorrente.TipoPaghe != "D" && AttivitaCorrente.TipoPaghe != "F") // se non è DIRIGENTI ma se LAVORO DIP / PARA / PUBBLICA
            {
                // Ordinary income is netted into arrears only when arrears fully absorb the
                // negative ordinary amount, e.g. ordinary -300 and arrears 1,000 leave arrears 700
                // and ordinary 0. A smaller arrears amount leaves both unchanged.
                if ((appoggio.imponibilifiscali[1] < 0) && (appoggio.imponibilifiscali[5] > 0) && ((appoggio.imponibilifiscali[5] > Math.Abs(appoggio.imponibilifiscali[1]))))
                {
                    // se ordinario è negativo e arretrati sono positivi e maggiori dell'ordinario in valore assoluto allora sommo
                    appoggio.imponibilifiscali[5] += appoggio.imponibilifiscali[1];
                    appoggio.imponibilifiscali[1] = 0;
                }

                // This runs after the netting into arrears, so only a negative ordinary amount
                // left over is cleared, and only when item 9 is positive.
                if (appoggio.imponibilifiscali[1] < 0 && appoggio.imponibilifiscali[9] > 0) appoggio.imponibilifiscali[1] = 0; // se ordinario è negativo e impon acconto è positivo allora setto ordinario a zero

                // Slots 1..11 of imponibilifiscali are the income categories; index 0 is never
                // read. Zero slots are skipped, so their ritenutefiscali entries keep whatever
                // value they already held.
                for (int wi = 1; wi <= 11; wi++)
                {
                    if (appoggio.imponibilifiscali[wi] != 0)
                    {

                        switch (wi)
                        {
                            case 5: // arretrati
                                {
                                    int wMediaCalcolo = 0;
                                    decimal wMediaIrpef = 0m;
                                    decimal wallAnniPrec = 23m;
                                    if (DipendenteCorrente.Datiannuali.Imponibile2AnniPrecedenti != 0)
                                    {
                                        wMediaCalcolo++;
                                        wMediaIrpef += (decimal)DipendenteCorrente.Datiannuali.Imponibile2AnniPrecedenti;
                                    }
                                    if (DipendenteCorrente.Datiannuali.ImponibileAnnoPrecedente != 0)
                                    {
                                        wMediaCalcolo++;
                                        wMediaIrpef += (decimal)DipendenteCorrente.Datiannuali.ImponibileAnnoPrecedente;
                                    }
                                    if (wMediaIrpef != 0m)
                                    {
                                        // Average of only the prior-year amounts that are
                                        // non-zero. With 30,000 and 20,000 the average is
                                        // 25,000.00; with one year present the divisor is 1.
                                        // wMediaIrpef != 0 ensures wMediaCalcolo is at least 1
                                        // here.
                                        decimal wimpAnnoPrec = Math.Round(wMediaIrpef / (decimal)wMediaCalcolo, 2);
                                        decimal wIrpefAnnoPrec = LibreriaPaghe.CalcoloImposte.ImpostaOrdinaria((int)CedolinitipiCorrente.AAFiscale, TipoCalcolo.Amministratore, wimpAnnoPrec);
                                        // Effective prior-year rate: ordinary tax × 100 / average
                                        // income, e.g. 5,750 on 25,000 gives 23.00. With no
                                        // prior-year income the 23% default is applied and
                                        // AliquotaArretrati is left untouched.
                                        wallAnniPrec = Math.Round(wIrpefAnnoPrec * 100 / wimpAnnoPrec, 2);
                                        CedolinoCorrente.Piede.AliquotaArretrati = wallAnniPrec;
                                    }
                                    // Arrears are taxed at a flat average rate rather than through
                                    // the progressive tables.
                                    appoggio.ritenutefiscali[5] = Math.Round(appoggio.imponibilifiscali[5] * wallAnniPrec / 100, 2);
                                    break;
                                }
                            case 10: // Incentivo Esodo
                            case 6: // Preavviso
                            case 7:  // Acconti
                            case 8:  // Imponibili anticipazioni
                                // For payroll type "P", item 8 is taxed at the flat 20% and the
                                // reference-income computation is skipped entirely.
                                if (wi == 8 && AttivitaCorrente.TipoPaghe == "P")
                                { // paese
                                    CedolinoCorrente.Piede.AliquotaTfr = wMmobPercScaglione;
                                    appoggio.ritenutefiscali[8] = Math.Round(appoggio.imponibilifiscali[8] * (decimal)CedolinoCorrente.Piede.AliquotaTfr / 100, 2);
                                    if (CedolinoCorrente.DatiTfr == null)
                                        CedolinoCorrente.DatiTfr = new CalcoloCedolini.Model.Cedolinitfr();
                                    // Anticipazioni always combines items 8 and 11, whichever of
                                    // the two is processed, so the value is the same regardless of
                                    // order.
                                    CedolinoCorrente.DatiTfr.Anticipazioni = appoggio.imponibilifiscali[8] + appoggio.imponibilifiscali[11];
                                    CedolinoCorrente.DatiTfr.ImponibileTotale = appoggio.imponibilifiscali[8];
                                    CedolinoCorrente.DatiTfr.Imponibile2001 = appoggio.imponibilifiscali[8];
                                    CedolinoCorrente.Piede.RitenuteAnticipiTfr = appoggio.ritenutefiscali[8];
                                }
                                else
                                {
                                    // DatiTfr is created on demand because every branch below
                                    // writes to it.
                                    if (CedolinoCorrente.DatiTfr == null)
                                        CedolinoCorrente.DatiTfr = new CalcoloCedolini.Model.Cedolinitfr();
                                    // Item 7 fills Acconti. Items 6, 8 and 10 all overwrite
                                    // Anticipazioni with 8 + 11.
                                    if (wi == 7) CedolinoCorrente.DatiTfr.Acconti = appoggio.imponibilifiscali[7];
                                    else CedolinoCorrente.DatiTfr.Anticipazioni = appoggio.imponibilifiscali[8] + appoggio.imponibilifiscali[11];

                                    int Xmesi = 0;
                                    if (DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoPieno != null)
                                    {
                                        Xmesi += (int)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoPieno;
                                        CedolinoCorrente.DatiTfr.Mesi2000Totali = CedolinoCorrente.DatiTfr.Mesi2000Totali.AggiungiValore(DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoPieno);
                                    }

                                    if (DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParziale != null)
                                    {
                                        Xmesi += (int)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParziale;
                                        CedolinoCorrente.DatiTfr.Mesi2000Totali = CedolinoCorrente.DatiTfr.Mesi2000Totali.AggiungiValore((int?)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParziale);
                                        CedolinoCorrente.DatiTfr.Mesi2000TempoParziale = CedolinoCorrente.DatiTfr.Mesi2000TempoParziale.AggiungiValore((int?)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParziale);
                                    }

                                    if (DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoPieno != null)
                                    {
                                        Xmesi += (int)DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoPieno;
                                        CedolinoCorrente.DatiTfr.Mesi2001Totali = CedolinoCorrente.DatiTfr.Mesi2001Totali.AggiungiValore(DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoPieno);
                                    }

                                    if (DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParziale != null)
                                    {
                                        Xmesi += (int)DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParziale;
                                        CedolinoCorrente.DatiTfr.Mesi2001Totali = CedolinoCorrente.DatiTfr.Mesi2001Totali.AggiungiValore((int?)DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParziale);
                                        CedolinoCorrente.DatiTfr.Mesi2001TempoParziale = CedolinoCorrente.DatiTfr.Mesi2001TempoParziale.AggiungiValore((int?)DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParziale);
                                    }

                                    decimal wimpoUtile = 0m;
                                    decimal wmaturatoTfrUtile = 0m;
                                    // wmaturato adds prior-year accruals and advances, then
                                    // removes the pre-2001 accruals and the revaluation already
                                    // taxed, leaving the post-2000 accrued amount.
                                    decimal wmaturato = DipendenteCorrente.Datiannuali.AccantonamentoAzienda.ToDecimal() + DipendenteCorrente.Datiannuali.AccantonamentoFondi.ToDecimal();
                                    wmaturato += DipendenteCorrente.Datiannuali.AnticipiTfr.ToDecimal();
                                    wmaturato += DipendenteCorrente.Datiannuali.AccontiTfr.ToDecimal();
                                    wmaturato -= DipendenteCorrente.RapportoLavoro.AccantonamentoAzienda2000.ToDecimal();
                                    wmaturato -= DipendenteCorrente.RapportoLavoro.AccantonamentoFondi2000.ToDecimal();
                                    wmaturato -= DipendenteCorrente.Datiannuali.RivalutazioniNetteAssoggettate.ToDecimal();

                                    if (DipendenteCorrente.Datiannuali.AnticipiTfr != null) wimpoUtile += (decimal)DipendenteCorrente.Datiannuali.AnticipiTfr;
                                    if (DipendenteCorrente.Datiannuali.AccontiTfr != null) wimpoUtile += (decimal)DipendenteCorrente.Datiannuali.AccontiTfr;
                                    if (DipendenteCorrente.Datiannuali.AccantonamentoAzienda != null)
                                    {
                                        wimpoUtile += (decimal)DipendenteCorrente.Datiannuali.AccantonamentoAzienda;
                                        wmaturatoTfrUtile += (decimal)DipendenteCorrente.Datiannuali.AccantonamentoAzienda;
                                    }
                                    if (DipendenteCorrente.Datiannuali.AccantonamentoFondi != null)
                                    {
                                        wimpoUtile += (decimal)DipendenteCorrente.Datiannuali.AccantonamentoFondi;
                                    }
                                    if (DipendenteCorrente.Datiannuali.RivalutazioniNetteAssoggettate != null)
                                    {
                                        wimpoUtile -= (decimal)DipendenteCorrente.Datiannuali.RivalutazioniNetteAssoggettate;
                                    }
                                    decimal wAnticipi = 0m;
                                    decimal wRitenuteAnt = 0m;

                                    // Only earlier payslips of the same employment relationship
                                    // count. Each one with a non-zero seniority coefficient adds
                                    // one month, and bridator severance accruals net of contributions
                                    // add to the bases.
                                    foreach (var cc in StoricoCedolini)
                                    {
                                        if (cc.IdRapportoLavoro == DipendenteCorrente.IdRapportoLavoro)
                                        {
                                            if (cc.CoefficienteMeseAnzianita != null && cc.CoefficienteMeseAnzianita != 0)
                                            {
                                                Xmesi += 1;
                                                // Every counted month goes into the post-2000 total.
                                                // When the payslip is not at 100% time, it is also
                                                // added to the part-time count.
                                                if (CedolinoCorrente.PercentualePartTime == wBase100) CedolinoCorrente.DatiTfr.Mesi2001Totali = CedolinoCorrente.DatiTfr.Mesi2001Totali.AggiungiValore(1);
                                                else
                                                {
                                                    CedolinoCorrente.DatiTfr.Mesi2001Totali = CedolinoCorrente.DatiTfr.Mesi2001Totali.AggiungiValore(1);
                                                    CedolinoCorrente.DatiTfr.Mesi2001TempoParziale = CedolinoCorrente.DatiTfr.Mesi2001TempoParziale.AggiungiValore(1);
                                                }

                                            }
                                            if (cc.Piede.AccantonamentoTfrAzienda != null)
                                            {
                                                wimpoUtile += (decimal)cc.Piede.AccantonamentoTfrAzienda;
                                                wmaturatoTfrUtile += (decimal)cc.Piede.AccantonamentoTfrAzienda;
                                            }
                                            if (cc.Piede.ContributoIvsTfrAzienda != null)
                                            {
                                                wimpoUtile -= (decimal)cc.Piede.ContributoIvsTfrAzienda;
                                                wmaturatoTfrUtile -= (decimal)cc.Piede.ContributoIvsTfrAzienda;
                                            }
                                            if (cc.Piede.AccantonamentoTfrFondo != null) wimpoUtile += (decimal)cc.Piede.AccantonamentoTfrFondo;
                                            if (cc.Piede.ContributoIvsTfrFondo != null) wimpoUtile -= (decimal)cc.Piede.ContributoIvsTfrFondo;
                                            if (cc.Piede.AccontiTfr != null)
                                            {
                                                wAnticipi += (decimal)cc.Piede.AccontiTfr;
                                                wmaturatoTfrUtile -= (decimal)cc.Piede.AccontiTfr;
                                            }
                                            if (cc.Piede.AnticipiTfr != null)
                                            {
                                                wAnticipi += (decimal)cc.Piede.AnticipiTfr;
                                                wmaturatoTfrUtile -= (decimal)cc.Piede.AnticipiTfr;
                                            }
                                            if (cc.Piede.RitenuteAccontiTfr != null) wRitenuteAnt += (decimal)cc.Piede.RitenuteAccontiTfr;
                                            if (cc.Piede.RitenuteAnticipiTfr != null) wRitenuteAnt += (decimal)cc.Piede.RitenuteAnticipiTfr;
                                            wmaturato += cc.Piede.AccantonamentoTfrAzienda.ToDecimal();
                                            wmaturato -= cc.Piede.ContributoIvsTfrAzienda.ToDecimal();
                                            wmaturato += cc.Piede.AccantonamentoTfrFondo.ToDecimal();
                                            wmaturato -= cc.Piede.ContributoIvsTfrFondo.ToDecimal();
                                        }
                                    }
                                    // The current payslip is counted the same way as the history,
                                    // so bridator month and accruals are included before the multiplier
                                    // is computed.
                                    if (CedolinoCorrente.CoefficienteMeseAnzianita != null && CedolinoCorrente.CoefficienteMeseAnzianita != 0)
                                    {
                                        Xmesi += 1;
                                        if (CedolinoCorrente.PercentualePartTime == wBase100) CedolinoCorrente.DatiTfr.Mesi2001Totali = CedolinoCorrente.DatiTfr.Mesi2001Totali.AggiungiValore(1);
                                        else
                                        {
                                            CedolinoCorrente.DatiTfr.Mesi2001Totali = CedolinoCorrente.DatiTfr.Mesi2001Totali.AggiungiValore(1);
                                            CedolinoCorrente.DatiTfr.Mesi2001TempoParziale = CedolinoCorrente.DatiTfr.Mesi2001TempoParziale.AggiungiValore(1);
                                        }

                                    }
                                    if (CedolinoCorrente.Piede.AccantonamentoTfrAzienda != null)
                                    {
                                        wimpoUtile += (decimal)CedolinoCorrente.Piede.AccantonamentoTfrAzienda;
                                        wmaturatoTfrUtile += (decimal)CedolinoCorrente.Piede.AccantonamentoTfrAzienda;
                                    }
                                    if (CedolinoCorrente.Piede.ContributoIvsTfrAzienda != null)
                                    {
                                        wimpoUtile -= (decimal)CedolinoCorrente.Piede.ContributoIvsTfrAzienda;
                                        wmaturatoTfrUtile -= (decimal)CedolinoCorrente.Piede.ContributoIvsTfrAzienda;
                                    }
                                    if (CedolinoCorrente.Piede.AccantonamentoTfrFondo != null) wimpoUtile += (decimal)CedolinoCorrente.Piede.AccantonamentoTfrFondo;
                                    if (CedolinoCorrente.Piede.ContributoIvsTfrFondo != null) wimpoUtile -= (decimal)CedolinoCorrente.Piede.ContributoIvsTfrFondo;

                                    // ResiduoTfrAzienda is written only when non-zero, so a zero
                                    // result keeps any earlier value. It feeds the treasury call
                                    // at the end of the method.
                                    if (wmaturatoTfrUtile != 0) CedolinoCorrente.Piede.ResiduoTfrAzienda = wmaturatoTfrUtile;
                                    wmaturato += CedolinoCorrente.Piede.AccantonamentoTfrAzienda.ToDecimal();
                                    wmaturato -= CedolinoCorrente.Piede.ContributoIvsTfrAzienda.ToDecimal();
                                    wmaturato += CedolinoCorrente.Piede.AccantonamentoTfrFondo.ToDecimal();
                                    wmaturato -= CedolinoCorrente.Piede.ContributoIvsTfrFondo.ToDecimal();
                                    if (wmaturato != 0) CedolinoCorrente.DatiTfr.Maturato2001 = wmaturato;

                                    // Reference-income multiplier: under 12 months of seniority
                                    // the base is annualised by 12; otherwise 144 / Xmesi, so 24
                                    // months gives 6 and 144 months gives 1. Xmesi is never zero
                                    // on the 144 branch because that branch requires Xmesi >= 12.
                                    decimal wCoeff = Xmesi < 12 ? 12 : (144 / (decimal)Xmesi);

                                    // The reference income is the net severance base times the
                                    // multiplier, e.g. 5,000.00 × 6 = 30,000.00. Bridator ordinary tax
                                    // below yields the average rate applied to this item.
                                    decimal wRedditoRiferimento = Math.Round((wimpoUtile * wCoeff), 2);
                                    CedolinoCorrente.DatiTfr.RedditoRiferimento = wRedditoRiferimento;
                                    CedolinoCorrente.DatiTfr.AnticipiAnnoCorrente = wAnticipi;
                                    // The prior-year figure combines advances and down-payments.
                                    CedolinoCorrente.DatiTfr.AnticipiAnnoPrecedente = DipendenteCorrente.Datiannuali.AnticipiTfr.AggiungiValore(DipendenteCorrente.Datiannuali.AccontiTfr);

                                    int wAAF = AnnoCorrente;
                                    // Notice pay, down-payments and the leaving incentive use the
                                    // tax tables of the dismissal year when a dismissal date is
                                    // set. Other items use the current year.
                                    if (wi == 6 || wi == 7 || wi == 10)
                                        if (!DipendenteCorrente.DataLicenziamento.IsNullOrZero()) wAAF = ((DateTime)DipendenteCorrente.DataLicenziamento).Year;
                                    decimal wImpostaPrec = LibreriaPaghe.CalcoloImposte.ImpostaOrdinaria(wAAF, TipoCalcolo.Amministratore, wRedditoRiferimento);

                                    decimal wallPerc = 23m;
                                    // Average rate = tax × 100 / reference income, e.g. 6,600 on
                                    // 30,000 gives 22.00. When the reference income is zero or
                                    // null, the 23% fallback stays in use so there is no division
                                    // by zero.
                                    if (!FunzioniNumeriche.IsNullOrZero(wRedditoRiferimento)) wallPerc = Math.Round(wImpostaPrec * 100m / wRedditoRiferimento, 2);
                                    decimal wVoce8 = appoggio.imponibilifiscali[wi];
                                    // Severance items (7 and 8) are taxed on the cumulative
                                    // amount: this year's advances plus prior-year advances and
                                    // down-payments, less the seniority reduction, floored at
                                    // zero. Notice pay (6) and leaving incentive (10) are taxed as
                                    // they stand.
                                    if (wi != 6 && wi != 10) // TFR
                                    {
                                        wVoce8 += (decimal)wAnticipi;
                                        decimal wAbbattimento = 0m;
                                        decimal wabbatti = 0m;
                                        if (DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoPieno != null) wabbatti += (decimal)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoPieno;
                                        if (DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParzialeUtili != null) wabbatti += (decimal)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParzialeUtili;
                                        // Reduction is pro rata per month: AbbattimentoTfr ×
                                        // months / 12, so 36 months gives three times the yearly
                                        // amount. It is zero when no pre-2001 months are recorded.
                                        if (wabbatti != 0) wAbbattimento = Math.Round(DatiVigenti.AbbattimentoTfr * wabbatti / 12, 2);
                                        CedolinoCorrente.DatiTfr.Abbattimento = wAbbattimento;
                                        if (DipendenteCorrente.Datiannuali.AnticipiTfr != null) wVoce8 += (decimal)DipendenteCorrente.Datiannuali.AnticipiTfr;
                                        if (DipendenteCorrente.Datiannuali.AccontiTfr != null) wVoce8 += (decimal)DipendenteCorrente.Datiannuali.AccontiTfr;
                                        wVoce8 -= wAbbattimento;
                                        if (wVoce8 < 0) wVoce8 = 0;
                                    }
                                    if (wi == 6 || wi == 10) // PREAVVISO
                                    {
                                        // Notice pay and the leaving incentive are taxed at the
                                        // average rate with no deduction of earlier withholdings.
                                        // Only notice pay records bridator rate in the footer.
                                        appoggio.ritenutefiscali[wi] = Math.Round(wVoce8 * wallPerc / 100, 2);
                                        if (wi == 6) CedolinoCorrente.Piede.AliquotaPreavviso = wallPerc;
                                    }
                                    else // TFR
                                    {
                                        // Tax on the cumulative base, minus withholdings already
                                        // taken on earlier advances this year and in the prior
                                        // year. It is floored at zero, so over-withholding is
                                        // never refunded here.
                                        decimal wVoce9 = Math.Round(wVoce8 * wallPerc / 100, 2);
                                        if (DipendenteCorrente.Datiannuali.RitenuteAccontiTfr != null) wVoce9 -= (decimal)DipendenteCorrente.Datiannuali.RitenuteAccontiTfr;
                                        if (DipendenteCorrente.Datiannuali.RitenuteAnticipiTfr != null) wVoce9 -= (decimal)DipendenteCorrente.Datiannuali.RitenuteAnticipiTfr;
                                        wVoce9 -= wRitenuteAnt;
                                        if (wVoce9 < 0) wVoce9 = 0;
                                        appoggio.ritenutefiscali[wi] = wVoce9;
                                    }

                                    CedolinoCorrente.DatiTfr.ImponibileTotale = wVoce8;
                                    // Current-year withholdings are this item's tax plus the
                                    // advance withholdings found in earlier payslips of the year.
                                    CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoCorrente = appoggio.ritenutefiscali[wi] + wRitenuteAnt;
                                    CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoPrecedente = FunzioniNumeriche.AggiungiValore(CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoPrecedente, DipendenteCorrente.Datiannuali.RitenuteAccontiTfr);
                                    CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoPrecedente = FunzioniNumeriche.AggiungiValore(CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoPrecedente, DipendenteCorrente.Datiannuali.RitenuteAnticipiTfr);
                                    CedolinoCorrente.DatiTfr.MesiTotali = Xmesi;
                                    CedolinoCorrente.Piede.AliquotaTfr = wallPerc;
                                }
                                break;
                            case 9: // acconto
                                {
                                    decimal wPercAcconto = 20m;
                                    // Rate becomes 30% when ComuneLegale starts with "Z".
                                    // ComuneLegale must not be null here.
                                    if (DipendenteCorrente.Anagrafica.ComuneLegale.StartsWith("Z")) wPercAcconto = 30m;


                                    // A family-level fixed rate replaces the default only when it
                                    // is higher, so the rate never drops below 20% or 30%.
                                    if (nucleofamiliare.AliquotaFissa != 0 && nucleofamiliare.AliquotaFissa > wPercAcconto) wPercAcconto = nucleofamiliare.AliquotaFissa;
                                    appoggio.ritenutefiscali[wi] = Math.Round(appoggio.imponibilifiscali[wi] * wPercAcconto / 100, 2);

                                    break;
                                }
                            case 11: // Imponibili anticipazioni
                                {
                                    if (CedolinoCorrente.DatiTfr == null) CedolinoCorrente.DatiTfr = new CalcoloCedolini.Model.Cedolinitfr();
                                    CedolinoCorrente.DatiTfr.Anticipazioni = appoggio.imponibilifiscali[8] + appoggio.imponibilifiscali[11];
                                    break;
                                }
                            default: // altri redditi
                                {
                                    if (!DipendenteCorrente.RapportoLavoro.PercentualeRedditiEsenti.IsNullOrZero())
                                    {
                                        // End of the exempt period encoded as yyyymm, e.g. year
                                        // 2023 and month 6 give 202306. It is compared with
                                        // MeseCompetenza, which must use the same encoding.
                                        int wprogrAnnoMese = FunzioniNumeriche.ToInt(DipendenteCorrente.RapportoLavoro.AnnoFineRedditiEsenti) * 100 + FunzioniNumeriche.ToInt(DipendenteCorrente.RapportoLavoro.MeseFineRedditiEsenti);
                                        if (!(CedolinitipiCorrente.MeseCompetenza > wprogrAnnoMese)) // se periodo precedente cedolino competenza
                                        {
                                            // The exempt share is taken off the taxable amount
                                            // before tax is computed and is added up in
                                            // RedditiEsenti, e.g. 50% of 2,000 moves 1,000.00.
                                            decimal wpercEsteri = Math.Round(appoggio.imponibilifiscali[wi] * (decimal)DipendenteCorrente.RapportoLavoro.PercentualeRedditiEsenti / 100, 2);
                                            CedolinoCorrente.Piede.RedditiEsenti = CedolinoCorrente.Piede.RedditiEsenti.AggiungiValore(wpercEsteri);
                                            appoggio.imponibilifiscali[wi] -= wpercEsteri;
                                        }
                                    }
                                    TipoCalcolo wTipoCalcolo = TipoCalcolo.Ordinario;
                                    // For payroll type "P" the collaborator compensation code
                                    // selects the tax method. Unlisted codes keep Ordinario.
                                    if (AttivitaCorrente.TipoPaghe == "P")
                                    { // paese
                                        switch (DipendenteCorrente.Rapportolavorovarianti.TipoCompensoCollaboratori)
                                        {
                                            case "A": wTipoCalcolo = TipoCalcolo.Amministratore; break;
                                            case "S": wTipoCalcolo = TipoCalcolo.ProfessionistaPensionato; break;
                                            case "Q": wTipoCalcolo = TipoCalcolo.ProfessionistaCassaDiscrezionale; break;
                                            case "T": wTipoCalcolo = TipoCalcolo.ProfessionistaParasubordinato; break;
                                            case "B": wTipoCalcolo = TipoCalcolo.ProfessionistaNormale; break;
                                        }
                                    }


                                    // A fixed family rate replaces the progressive tax
                                    // computation.
                                    if (nucleofamiliare.AliquotaFissa != 0)
                                        appoggio.ritenutefiscali[wi] = Math.Round(appoggio.imponibilifiscali[wi] * nucleofamiliare.AliquotaFissa / 100, 2);
                                    else
                                        appoggio.ritenutefiscali[wi] = LibreriaPaghe.CalcoloImposte.ImpostaOrdinaria((int)CedolinitipiCorrente.AAFiscale, wTipoCalcolo, appoggio.imponibilifiscali[wi]);

                                    // The forced rate is applied after, and overrides, both the
                                    // fixed rate and the progressive computation, but only under
                                    // licence "1".
                                    if (InfoGlobali.LicenzaUso == "1" && !DipendenteCorrente.AliquotaIrpefForzata.IsNullOrZero())
                                    {
                                        appoggio.ritenutefiscali[wi] = Math.Round(appoggio.imponibilifiscali[wi] * (decimal)DipendenteCorrente.AliquotaIrpefForzata / 100, 2);
                                    }

                                    break;
                                }
                        }
                    }
                }

                // Footer totals include only categories 1-4. Items 5-11 are reported in their own
                // fields.
                CedolinoCorrente.Piede.ImponibileFiscale = appoggio.imponibilifiscali[1] + appoggio.imponibilifiscali[2] + appoggio.imponibilifiscali[3] + appoggio.imponibilifiscali[4];
                CedolinoCorrente.Piede.ImpostaLorda = appoggio.ritenutefiscali[1] + appoggio.ritenutefiscali[4] + appoggio.ritenutefiscali[2] + appoggio.ritenutefiscali[3];
                CedolinoCorrente.Piede.ImponibileArretrati = appoggio.imponibilifiscali[5];
                CedolinoCorrente.Piede.RitenuteArretrati = appoggio.ritenutefiscali[5];
                CedolinoCorrente.Piede.ImponibilePreavviso = appoggio.imponibilifiscali[6];
                CedolinoCorrente.Piede.RitenutePreavviso = appoggio.ritenutefiscali[6];
                CedolinoCorrente.Piede.RitenuteAccontiTfr= appoggio.ritenutefiscali[7];
                CedolinoCorrente.Piede.RitenuteAnticipiTfr= appoggio.ritenutefiscali[8];
                CedolinoCorrente.Piede.ImponibilePremi = appoggio.imponibilepremi;
                CedolinoCorrente.Piede.RitenutePremi = appoggio.ritenutepremi;
                CedolinoCorrente.Piede.ContributiPremi = appoggio.contributipremi;
                CedolinoCorrente.Piede.AmmontarePremi = appoggio.ammontarepremi;
                CedolinoCorrente.Piede.ImponibileMance = appoggio.imponibilemance;
                CedolinoCorrente.Piede.RitenuteMance = appoggio.ritenutemance;
                CedolinoCorrente.Piede.AmmontareMance = appoggio.ammontaremance;
                CedolinoCorrente.Piede.CompensoSportivo = appoggio.ammontarecompensisportivi;
                CedolinoCorrente.Piede.RitenuteAcconto = appoggio.ritenutefiscali[9];
                CedolinoCorrente.Piede.ImponibileIncentivoEsodo = appoggio.imponibilifiscali[10];
                CedolinoCorrente.Piede.RitenuteIncentivoEsodo = appoggio.ritenutefiscali[10];
            }

            // These footer fields and the treasury call are set for every payroll type, including
            // those that skip the tax section. In that case the values come from appoggio as
            // received.
            CedolinoCorrente.Piede.AnticipiTfr = appoggio.imponibilifiscali[8] + appoggio.imponibilifiscali[11];
            CedolinoCorrente.Piede.AccontiTfr = appoggio.imponibilifiscali[7];

            decimal? wDaCalcolo = CedolinoCorrente.Piede.AnticipiTfr;
            wDaCalcolo = wDaCalcolo.AggiungiValore(CedolinoCorrente.Piede.AccontiTfr);
            // The treasury severance computation runs only when advances plus down-payments are
            // non-zero.
            if (!wDaCalcolo.IsNullOrZero()) CalcoloTfrTesoreria("A", wDaCalcolo, CedolinoCorrente.Piede.ResiduoTfrAzienda);
        }



    }
}
