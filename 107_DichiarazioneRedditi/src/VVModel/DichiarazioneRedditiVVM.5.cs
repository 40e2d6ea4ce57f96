/*
 * Fills one activity's VAT return figures from the period's VAT totals and from partite.
 * CalcoloAcquistiVendite walks TotaliIvaAttivita, looks up each total's VAT code and ledger
 * section, and posts taxable amounts and tax to return rows through AggiornaDatiAliquota,
 * AggiornaDatiAltriRighi and AggiornaDatiModiva, with some row codes chosen by Esercizio. While
 * doing so it raises the shared swIvaPerCassa flag, which IvaPerCassa reads. IvaPerCassa therefore
 * only does work when it runs afterwards. It sums the unpaid share of current- and prior-year
 * partite and writes those sums to year-specific rows. Each step appends a label to
 * CalcoloPassaggio as a text trace.
 */
using DichiarazioneRedditi.Model;
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using Microsoft.Win32;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization.Json;
using System.Windows;
using static Libreria.PartiteAperte;

namespace DichiarazioneRedditi.VVModel
{
    public partial class DichiarazioneRedditiVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Posts each VAT total of the activity under register "A" or "V". Totals whose code has
        /// BeniUsati set are skipped entirely, and any other register posts nothing.
        /// </summary>
        private void CalcoloAcquistiVendite(Aziendeattivita itema)
        {
            string detrazioni = string.Empty;
            string operazionidiverse = string.Empty;
            string split = string.Empty;
            // The three fixed row codes move with the form's year. A year outside 2015–2024
            // matches no case.
            switch (Esercizio)
            {
                case 2015:
                    detrazioni = "VF17";
                    operazionidiverse = "VF50";
                    split = "VE38";
                    break;
                case 2016:
                case 2017:
                case 2018:
                case 2019:
                case 2020:
                    detrazioni = "VF19";
                    operazionidiverse = "VF52";
                    split = "VE38";
                    break;
                case 2021:
                case 2022:
                case 2023:
                case 2024:
                    detrazioni = "VF21";
                    operazionidiverse = "VF52";
                    split = "VE38";
                    break;
            }

            CalcoloPassaggio = CalcoloPassaggio + "Calcolo Acquisti/Vendite " + Environment.NewLine;
            decimal imponibile;
            decimal imposta;
            imponibile = 0;
            imposta = 0;
            foreach (TotaliIva item in TotaliIvaAttivita)
            {
                // First throws if the total's VAT code is missing from ListaCodiceIva; the ledger
                // section, by contrast, falls back to an empty Sezionaliiva so bridator flags read as
                // unset.
                Codiciiva codiciiva = ListaCodiceIva.First(x => x.Codice == item.CodiceIva);
                Sezionaliiva sezionale = ListaSezionaliIva.FirstOrDefault(x => x.RegistroIVA == item.Registro && x.Sezionale == item.Sezionale);
                if (sezionale == null) sezionale = new Sezionaliiva();
                if (string.IsNullOrEmpty(codiciiva.BeniUsati))
                {
                    // The net amounts used by most postings below are the recorded amounts minus
                    // their non-deductible parts. For example, Imponibile 1000 with
                    // ImponibileIndetraibile 200 gives 800.
                    imponibile = item.Imponibile.ToDecimal() - item.ImponibileIndetraibile.ToDecimal();
                    imposta = item.Imposta.ToDecimal() - item.ImpostaIndetraibile.ToDecimal();
                    switch (item.Registro)
                    {
                        case "A":
                            // Totals whose code has no AgenziaViaggi value post by rate to the VF
                            // section, and to the VF, VA, VJ and IM other-row groups, all with the
                            // net amounts.
                            if (string.IsNullOrEmpty(codiciiva.AgenziaViaggi))
                            {
                                AggiornaDatiAliquota(itema, "VF", "A", codiciiva.Aliquota, imponibile, imposta);
                                AggiornaDatiAltriRighi(itema, null, codiciiva, "MODIVA", "VF", "A", imponibile, imposta);
                                AggiornaDatiAltriRighi(itema, null, codiciiva, "MODIVA", "VA", "A", imponibile, imposta);
                                AggiornaDatiAltriRighi(itema, null, codiciiva, "MODIVA", "VJ", "A", imponibile, imposta);
                                AggiornaDatiAltriRighi(itema, null, codiciiva, "MODIVA", "IM", "IM", imponibile, imposta);

                                // The non-deductible taxable amount goes separately to the
                                // deductions line chosen for the year; it is skipped when the line
                                // or bridator setup for the year is missing.
                                if (!item.ImponibileIndetraibile.IsNullOrZero())
                                {
                                    Vociredditi rigo = ListaVociRedditi.FirstOrDefault(x => x.Codice == detrazioni);
                                    if (rigo != null)
                                    {
                                        Vociredditiesercizio esercizio = rigo.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
                                        if (esercizio != null)
                                        {
                                            // The full ImponibileIndetraibile is written here
                                            // rather than imponibile, which already had it
                                            // subtracted.
                                            AggiornaDatiModiva(itema.Id, rigo.Id, esercizio.PosizioneRigoImporto, item.ImponibileIndetraibile.Value, 0);
                                        }
                                    }
                                }
                            }
                            else
                            {
                                // Totals with an AgenziaViaggi code post to PA at rate 0, keyed by
                                // the code. A value other than C, M, F or N posts nothing.
                                switch (codiciiva.AgenziaViaggi)
                                {
                                    case "C":
                                        AggiornaDatiAliquota(itema, "PA", "AC", 0, imponibile, imposta);
                                        break;

                                    case "M":
                                        AggiornaDatiAliquota(itema, "PA", "AM", 0, imponibile, imposta);
                                        break;

                                    case "F":
                                        AggiornaDatiAliquota(itema, "PA", "AF", 0, imponibile, imposta);
                                        break;

                                    case "N":
                                        AggiornaDatiAliquota(itema, "PA", "AN", 0, imponibile, imposta);
                                        break;

                                    default:
                                        break;
                                }
                            }
                            // These rows are touched only when the section has swIntraAcquisti and
                            // the code's TipoIntrastat is "B". Both the AI rate row and the AI
                            // other rows get the net amounts.
                            if (sezionale.swIntraAcquisti.GetValueOrDefault() && codiciiva.TipoIntrastat == "B")
                            {
                                AggiornaDatiAliquota(itema, "AI", "AI", codiciiva.Aliquota, imponibile, imposta);
                                AggiornaDatiAltriRighi(itema, null, codiciiva, "MODIVA", "AI", "AI", imponibile, imposta);
                            }
                            // For swAgricolturaConfTerzi sections, the net taxable amount also
                            // goes to the year's operazionidiverse row. The row is found by code,
                            // then by its settings for Esercizio, and the write is skipped if
                            // either is missing.
                            if (sezionale.swAgricolturaConfTerzi.GetValueOrDefault())
                            {
                                Vociredditi rigo = ListaVociRedditi.FirstOrDefault(x => x.Codice == operazionidiverse);
                                if (rigo != null)
                                {
                                    Vociredditiesercizio esercizio = rigo.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
                                    if (esercizio != null)
                                        AggiornaDatiModiva(itema.Id, rigo.Id, esercizio.PosizioneRigoImporto, imponibile, 0);
                                }
                            }
                            // This posting runs for every "A" total with empty BeniUsati, whatever
                            // the branches above did.
                            AggiornaDatiAltriRighi(itema, null, codiciiva, "MODIVA", "VA", "VV", imponibile, imposta);
                            break;

                        case "V":
                            // Sets the flag IvaPerCassa checks. This method only ever sets it to
                            // true, never back, so one qualifying sales total is enough.
                            if (sezionale.swIvaPerCassa == true || sezionale.swSospensioneImposta == true) swIvaPerCassa = true;
                            // The plain VE/V rate posting is left out when the section is flagged
                            // swIntraVendite or swAgricolturaVendite. It is also left out when the
                            // code is AutofatturaReverseCharge, carries an AgenziaViaggi value, or
                            // has the split-payment print description.
                            if ((sezionale.swIntraVendite == false || sezionale.swIntraVendite == null) &&
                                  (sezionale.swAgricolturaVendite == false || sezionale.swAgricolturaVendite == null) &&
                                  !codiciiva.AutofatturaReverseCharge && string.IsNullOrEmpty(codiciiva.AgenziaViaggi) &&
                                  codiciiva.DescrizioneStampa != "SPLIT PAYMENT - SCISSIONE DEI PAGAMENTI"
                                  )
                                AggiornaDatiAliquota(itema, "VE", "V", codiciiva.Aliquota, imponibile, imposta);

                            if (sezionale.swAgricolturaVendite.GetValueOrDefault())
                            {
                                // With an AgricolturaCompensazione rate, imposta becomes the gross
                                // Imponibile times that rate over 100, rounded to 2 decimals. For
                                // example, 1000 at 10 gives 100.00. When that rate equals the
                                // code's Aliquota, the recorded Imposta is kept instead. Without
                                // such a rate, the amounts go to VF/AA at rate 0.
                                if (!codiciiva.AgricolturaCompensazione.IsNullOrZero())
                                {
                                    if (codiciiva.AgricolturaIvaTeorica.GetValueOrDefault())
                                    {
                                        imposta = FunzioniNumeriche.Arrotonda(((item.Imponibile * codiciiva.AgricolturaCompensazione) / 100).Value, 2);
                                        if (codiciiva.AgricolturaCompensazione == codiciiva.Aliquota)
                                            imposta = item.Imposta.Value;
                                    }
                                    else
                                    {
                                        imposta = FunzioniNumeriche.Arrotonda((item.Imponibile * codiciiva.AgricolturaCompensazione).Value / 100, 2);
                                        if (codiciiva.AgricolturaCompensazione == codiciiva.Aliquota)
                                            imposta = item.Imposta.Value;
                                    }
                                    AggiornaDatiAliquota(itema, "VE", "V", codiciiva.Aliquota, imponibile, imposta);
                                    AggiornaDatiAltriRighi(itema, null, codiciiva, "MODIVA", "VF", "AA", imponibile, imposta);
                                }
                                else
                                    AggiornaDatiAliquota(itema, "VF", "AA", 0, imponibile, imposta);
                            }
                            // swAgricolturaConfSoci sections that have an AgricolturaCompensazione
                            // rate recompute imposta the same way and post it under VE/VA. This
                            // can replace the value set in the block above.
                            if (sezionale.swAgricolturaConfSoci.GetValueOrDefault() && !codiciiva.AgricolturaCompensazione.IsNullOrZero())
                            {
                                imposta = FunzioniNumeriche.Arrotonda(((item.Imponibile * codiciiva.AgricolturaCompensazione) / 100).Value, 2);
                                if (codiciiva.AgricolturaCompensazione == codiciiva.Aliquota)
                                    imposta = item.Imposta.Value;
                                AggiornaDatiAliquota(itema, "VE", "VA", codiciiva.Aliquota, imponibile, imposta);
                            }

                            // This posting runs for every sales total. imposta here may already be
                            // the recomputed amount from the agricultural blocks rather than the
                            // recorded tax.
                            AggiornaDatiAltriRighi(itema, null, codiciiva, "MODIVA", "VE", null, imponibile, imposta);

                            // Sales AgenziaViaggi codes map to PA rows VC, VM and VF. Unlike
                            // purchases, there is no case for "N", so it posts nothing.
                            switch (codiciiva.AgenziaViaggi)
                            {
                                case "C":
                                    AggiornaDatiAliquota(itema, "PA", "VC", 0, imponibile, imposta);
                                    break;

                                case "M":
                                    AggiornaDatiAliquota(itema, "PA", "VM", 0, imponibile, imposta);
                                    break;

                                case "F":
                                    AggiornaDatiAliquota(itema, "PA", "VF", 0, imponibile, imposta);
                                    break;

                                default:
                                    break;
                            }
                            // Totals are matched on the exact print description, and the gross
                            // Imponibile goes to the year's split row.
                            if (codiciiva.DescrizioneStampa == "SPLIT PAYMENT - SCISSIONE DEI PAGAMENTI")
                            {
                                Vociredditi rigo = ListaVociRedditi.FirstOrDefault(x => x.Codice == split);
                                if (rigo != null)
                                {
                                    Vociredditiesercizio esercizio = rigo.ListaEsercizi.FirstOrDefault(x => x.Esercizio == Esercizio);
                                    if (esercizio != null)
                                        AggiornaDatiModiva(itema.Id, rigo.Id, esercizio.PosizioneRigoImporto, item.Imponibile.Value, 0);
                                }
                            }
                            break;

                        default:
                            break;
                    }
                }
            }
        }

        /// <summary>
        /// Does nothing unless CalcoloAcquistiVendite has set swIvaPerCassa. It makes two passes
        /// over the activity's partite, one for Esercizio and one for the prior year. Six running
        /// totals are kept across both passes, and the final switch writes them out.
        /// </summary>
        private void IvaPerCassa(Aziendeattivita itema, ObservableCollection<Primanota> listapn)
        {
            if (!swIvaPerCassa) return;
            CalcoloPassaggio = CalcoloPassaggio + "Calcolo iva per cassa" + Environment.NewLine;
            decimal? ImponibileCassaVendite = 0;
            decimal? ImponibileCassaAcquisti = 0;
            decimal? ImponibileCassaFattureVendite = 0;
            decimal? ImponibileCassaVenditeInd = 0;
            decimal? ImponibileCassaFattureVenditeInd = 0;
            decimal? ImponibileCassaAcquistiInd = 0;
            var ListaPartite = new ObservableCollection<Partite>();
            ListaPartite = PartiteAperte.LeggiPartite(0, itema.Id, null);
            ListaPartite = new ObservableCollection<Partite>(ListaPartite.Where<Partite>(x => x.Esercizio == Esercizio));

            // Carico le partite aperte relative all'anno dell'iva per cassa
            DateTime datafine = new DateTime(Esercizio, 12, 31);
            foreach (var item in ListaPartite)
            {
                Primanota pn = MovimentiContabili.GetPN(item.IdPrimaNota.Value);
                Causalicontabili causale = ListaCausali.First(x => x.Id == pn.IdCausaleContabile);
                Sezionaliiva sezionale = ListaSezionaliIva.FirstOrDefault(x => x.RegistroIVA == causale.RegistroIVA && x.Sezionale == causale.SezionaleIVA);
                foreach (var item2 in item.ListaScadenze)
                {
                    // Later incassi are dropped from the scadenza and the partita's totals are
                    // recomputed, so DaSaldare below reflects what was still owed at datafine. The
                    // loaded partite are changed in place.
                    if (item2.ListaIncassi.Where(x => x.Data > datafine).Count() != 0)
                    {
                        item2.ListaIncassi = new ObservableCollection<Partiteincassi>(item2.ListaIncassi.Where(x => x.Data <= datafine));
                        PartiteAperte.CalcoloTotaliScadenze(item);
                    }
                }

                // Se c'è una somma ancora da saldare vuol dire che è soggetto a iva
                if (item.DaSaldare != 0)
                {
                    // This is the unpaid share as a percentage, rounded to 2 decimals. For
                    // example, DaSaldare 250 of Importo 1000 gives 25.00, so a VAT line with
                    // Imponibile 800 adds 200.00. At exactly 100, the line's taxable amount is
                    // used as is.
                    decimal percentualeDaPagare = FunzioniNumeriche.Arrotonda((item.DaSaldare * 100) / item.Importo, 2);
                    foreach (Primanotaiva ivanota in pn.ListaIva)
                    {
                        decimal imponibiletemp = FunzioniNumeriche.ToDecimal(ivanota.Imponibile);
                        if (percentualeDaPagare != 100) imponibiletemp = FunzioniNumeriche.Arrotonda((imponibiletemp * percentualeDaPagare) / 100, 2);
                        // Tipo "C" partite add to the sales totals, while "F" and "S" add to the
                        // purchase totals. The second total of each pair only grows when the
                        // ledger section, found through the entry's causale, has swIvaPerCassa.
                        switch (item.Tipo)
                        {
                            case "C":
                                ImponibileCassaVendite = ImponibileCassaVendite.AggiungiValore(imponibiletemp);
                                if (sezionale.swIvaPerCassa.GetValueOrDefault() == true) ImponibileCassaFattureVendite = ImponibileCassaFattureVendite.AggiungiValore(imponibiletemp);
                                break;

                            case "F":
                            case "S":
                                ImponibileCassaAcquisti = ImponibileCassaAcquisti.AggiungiValore(imponibiletemp);
                                if (sezionale.swIvaPerCassa == true) ImponibileCassaAcquistiInd = ImponibileCassaAcquistiInd.AggiungiValore(imponibiletemp);
                                break;

                            default:
                                break;
                        }
                    }
                }
            }

            // Carico le partite aperte relative all'anno precedente
            ListaPartite = PartiteAperte.LeggiPartite(0, itema.Id, null);
            ListaPartite = new ObservableCollection<Partite>(ListaPartite.Where<Partite>(x => x.Esercizio == Esercizio - 1));
            foreach (var item in ListaPartite)
            {
                // Becomes true as soon as any incasso of the partita has Tipo "I".
                bool saldosucurrente = false;
                foreach (var item2 in item.ListaScadenze)
                {
                    if (item2.ListaIncassi.Count(x => x.Tipo == "I") != 0)
                        saldosucurrente = true;
                    // Incassi outside the prior year are dropped, keeping those with Esercizio 0,
                    // and the totals are recomputed. DaSaldare then holds what was still unpaid
                    // within the prior year.
                    if (item2.ListaIncassi.Count(x => x.Esercizio != Esercizio - 1) != 0)
                    {
                        item2.ListaIncassi = new ObservableCollection<Partiteincassi>(item2.ListaIncassi.Where(x => x.Esercizio == Esercizio - 1 || x.Esercizio == 0));
                        PartiteAperte.CalcoloTotaliScadenze(item);
                    }
                }
                // A partita counts when something remains unpaid or it has no "I" incasso. Partite
                // with zero Importo are skipped, which also keeps the percentage below from
                // dividing by zero.
                if ((item.DaSaldare != 0 || saldosucurrente == false) && item.Importo != 0)
                {
                    Primanota pn = MovimentiContabili.GetPN(item.IdPrimaNota.Value);
                    decimal percentualeDaPagare = FunzioniNumeriche.Arrotonda((item.DaSaldare * 100) / item.Importo, 2);
                    foreach (Primanotaiva ivanota in pn.ListaIva)
                    {
                        decimal imponibiletemp = FunzioniNumeriche.ToDecimal(ivanota.Imponibile);
                        if (percentualeDaPagare != 100) imponibiletemp = FunzioniNumeriche.Arrotonda((imponibiletemp * percentualeDaPagare) / 100, 2);
                        // In this pass, "C" partite add to ImponibileCassaVenditeInd and "F" or
                        // "S" partite to ImponibileCassaFattureVenditeInd, with no section check.
                        switch (item.Tipo)
                        {
                            case "C":
                                ImponibileCassaVenditeInd = ImponibileCassaVenditeInd.AggiungiValore(imponibiletemp);
                                break;

                            case "F":
                            case "S":
                                ImponibileCassaFattureVenditeInd = ImponibileCassaFattureVenditeInd.AggiungiValore(imponibiletemp);
                                break;

                            default:
                                break;
                        }
                    }
                }
            }

            // Across the year cases, only the purchase-side row codes change. Each "b" row gets a
            // total minus its flagged part, and each "a" row gets the flagged part. For example,
            // purchases of 5000 with 1200 from flagged sections write 3800 and 1200. Years outside
            // 2015–2024 write nothing.
            switch (Esercizio)
            {
                case 2015:
                    AggiornaDatiModiva("VE37b", itema, FunzioniNumeriche.ToDecimal(ImponibileCassaVendite) - FunzioniNumeriche.ToDecimal(ImponibileCassaFattureVendite));
                    AggiornaDatiModiva("VE37a", itema, ImponibileCassaFattureVendite);
                    AggiornaDatiModiva("VE39", itema, ImponibileCassaVenditeInd);
                    AggiornaDatiModiva("VF19b", itema, FunzioniNumeriche.ToDecimal(ImponibileCassaAcquisti) - FunzioniNumeriche.ToDecimal(ImponibileCassaAcquistiInd));
                    AggiornaDatiModiva("VF19a", itema, ImponibileCassaAcquistiInd);
                    AggiornaDatiModiva("VF20", itema, ImponibileCassaFattureVenditeInd);
                    break;

                case 2016:
                case 2017:
                case 2018:
                case 2019:
                case 2020:
                    AggiornaDatiModiva("VE37b", itema, FunzioniNumeriche.ToDecimal(ImponibileCassaVendite) - FunzioniNumeriche.ToDecimal(ImponibileCassaFattureVendite));
                    AggiornaDatiModiva("VE37a", itema, ImponibileCassaFattureVendite);
                    AggiornaDatiModiva("VE39", itema, ImponibileCassaVenditeInd);
                    AggiornaDatiModiva("VF21b", itema, FunzioniNumeriche.ToDecimal(ImponibileCassaAcquisti) - FunzioniNumeriche.ToDecimal(ImponibileCassaAcquistiInd));
                    AggiornaDatiModiva("VF21a", itema, ImponibileCassaAcquistiInd);
                    AggiornaDatiModiva("VF22", itema, ImponibileCassaFattureVenditeInd);
                    break;

                case 2021:
                case 2022:
                case 2023:
                case 2024:
                    AggiornaDatiModiva("VE37b", itema, FunzioniNumeriche.ToDecimal(ImponibileCassaVendite) - FunzioniNumeriche.ToDecimal(ImponibileCassaFattureVendite));
                    AggiornaDatiModiva("VE37a", itema, ImponibileCassaFattureVendite);
                    AggiornaDatiModiva("VE39", itema, ImponibileCassaVenditeInd);
                    AggiornaDatiModiva("VF23b", itema, FunzioniNumeriche.ToDecimal(ImponibileCassaAcquisti) - FunzioniNumeriche.ToDecimal(ImponibileCassaAcquistiInd));
                    AggiornaDatiModiva("VF23a", itema, ImponibileCassaAcquistiInd);
                    AggiornaDatiModiva("VF24", itema, ImponibileCassaFattureVenditeInd);
                    break;
            }
        }
    }
}
