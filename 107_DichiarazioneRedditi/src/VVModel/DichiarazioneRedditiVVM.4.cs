/*
 * Builds the annual VAT return export files for the year Esercizio. It reads that year's journal
 * entries, keeps the CEE ones through MovimentiContabili, and turns CEE registrations into
 * sales-register entries before computing the VAT totals. It then goes through the activities
 * still open in that year twice. The first pass runs the per-activity calculations, sharing the
 * TotaliIvaAttivita and ListaCorrispettivi fields, which are rebuilt for each activity. The second
 * pass writes the IVADAT records, so it must run only after every activity has been calculated.
 * Depending on the year, IVA_AE and IVA_VP files are written at the end.
 */
using DichiarazioneRedditi.Model;
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;

namespace DichiarazioneRedditi.VVModel
{
    public partial class DichiarazioneRedditiVVM : INotifyPropertyChanged
    {
        private void CalcoloDatiModiva()
        {
            // The writer stays open through both activity passes and is closed only after the last
            // IVADAT record; if anything in between throws, the file is left unclosed.
            StreamWriter sw = new StreamWriter(NomeDirectory + "\\\\IVADAT");
            // CalcoloPassaggio is a running progress log: every step appends one line, so its
            // order mirrors the order of the calculation.
            CalcoloPassaggio = CalcoloPassaggio + "Lettura dati" + Environment.NewLine;
            ObservableCollection<Primanota> listaPn = new ObservableCollection<Primanota>();
            // The empty collection created just above is discarded; the list actually used is this
            // one, covering every posting from 1 January to 31 December of Esercizio.
            listaPn = MovimentiContabili.ListaPNLiquidazione(new DateTime(Esercizio, 1, 1), new DateTime(Esercizio, 12, 31));

            CalcoloPassaggio = CalcoloPassaggio + "Filtro Acquisti/Vendite CEE" + Environment.NewLine;
            listaPn = MovimentiContabili.PNCee(listaPn);
            CalcoloPassaggio = CalcoloPassaggio + "Calcolo totali IVA" + Environment.NewLine;
            foreach (var pn in listaPn)
            {
                // First throws if a posting refers to a causal code missing from ListaCausali,
                // which stops the whole calculation.
                Causalicontabili cc = ListaCausali.First(x => x.Id == pn.IdCausaleContabile);

                string registro = cc.RegistroIVA;
                // A CEE registration is rewritten in place so that the totals below count it on
                // the sales register, using the causal's CEE section and the CEE protocol numbers
                // instead of the ordinary ones.
                if (pn.swRegistrazioneCEE == true)
                {

                    pn.SezionaleIVA = cc.SezionaleIVACEE;
                    pn.ProtocolloIva = pn.ProtocolloCEEIva;
                    pn.ProtocolloIvaBis = pn.ProtocolloCEEIvaBis;
                    pn.RegistroIva = "V";
                }

            }
            // TotaliIva holds the year's totals for all activities; each activity later takes only
            // its own rows from it.
            TotaliIva = MovimentiContabili.CalcoloTotaliIva(listaPn, 13, new DateTime(Esercizio, 1, 1), new DateTime(Esercizio, 12, 31));

            Aziendedatiannuali ada = AziendaCorrente.ListaEsercizi.FirstOrDefault(x => x.Anno == Esercizio);

            DatiRedditi = new ObservableCollection<DatiRedditi>();
            // Resetting the counter before each pass means the second pass does not continue from
            // the value left by the first.
            Intercalare = 0;
            Aziendeattivita attivitanormale = null;
            Aziendeattivita attivitaindividuata = null;
            // An activity is included if it has no end date or ends in Esercizio or later, for
            // example one closed in 2023 is still included when Esercizio is 2023.
            foreach (var attivita in ListaAttivita)
            {
                if (attivita.DataFineAttivita.IsNullOrZero() || attivita.DataFineAttivita.Value.Year >= Esercizio)
                {
                    Aziendeattivitadatiannuali aada = attivita.ListaEsercizi.FirstOrDefault(x => x.Anno == Esercizio);
                    // attivitanormale remembers the first activity in ListaAttivita with model "N"
                    // or "Q", and is set before the check below that uses it.
                    if (aada != null && (aada.ModelloIvaAnnuale == "N" || aada.ModelloIvaAnnuale == "Q") && attivitanormale == null)
                        attivitanormale = ListaAttivita.First(x => x.Id == attivita.Id);

                    if (aada != null && !string.IsNullOrEmpty(aada.ModelloIvaAnnuale))
                    {
                        if (aada.ModelloIvaAnnuale == "N" || aada.ModelloIvaAnnuale == "Q")
                        {
                            // Every "N" or "Q" activity is calculated against that first one, so
                            // their results add up on a single activity, while TotaliIvaAttivita
                            // still takes the rows of the activity being visited.
                            attivitaindividuata = ListaAttivita.First(x => x.Id == attivitanormale.Id);
                        }
                        else
                        {
                            attivitaindividuata = ListaAttivita.First(x => x.Id == attivita.Id);
                        }
                        TotaliIvaAttivita = new ObservableCollection<TotaliIva>(TotaliIva.Where(x => x.IdAttivita == attivita.Id));
                        Calcolo74Ter(attivitaindividuata, aada);


                        // The calculations run in this fixed order for each activity, each one
                        // reading the shared TotaliIvaAttivita set just above.
                        CalcoloCorrispettivi(attivitaindividuata);
                        CalcoloAcquistiVendite(attivitaindividuata);
                        IvaPerCassa(attivitaindividuata, listaPn);
                        AltriDati(attivitaindividuata, aada);
                    }
                }
            }
            Intercalare = 0;
            // Second pass writes the records. For "N" and "Q" only the first such activity gets a
            // record, because bridator data already hold the merged totals. This pass also needs
            // attivitanormale to be set whenever an "N" or "Q" activity exists.
            foreach (var attivita in ListaAttivita)
            {
                if (attivita.DataFineAttivita.IsNullOrZero() || attivita.DataFineAttivita.Value.Year >= Esercizio)
                {
                    Aziendeattivitadatiannuali aada = attivita.ListaEsercizi.FirstOrDefault(x => x.Anno == Esercizio);
                    if (aada != null && !string.IsNullOrEmpty(aada.ModelloIvaAnnuale))
                    {
                        if (aada.ModelloIvaAnnuale == "N" || aada.ModelloIvaAnnuale == "Q")
                        {
                            if (attivita.Id == attivitanormale.Id)
                            {
                                CreaIvadat(attivita, aada, sw);
                            }
                            continue;
                        }

                        CreaIvadat(attivita, aada, sw);
                    }
                }
            }
            sw.Close();

            //iva AE o VP
            switch (Esercizio)
            {
                case 2017:
                case 2018:
                    sw = new StreamWriter(NomeDirectory + "\\\\IVA_AE");
                    CreaIva_ae(sw);
                    sw.Close();
                    break;
                case 2019:
                case 2020:
                case 2021:
                case 2022:
                case 2023:
                case 2024:
                    sw = new StreamWriter(NomeDirectory + "\\\\IVA_AE");
                    CreaIva_ae(sw);
                    sw.Close();
                    sw = new StreamWriter(NomeDirectory + "\\\\IVA_VP");
                    CreaIva_vp(sw);
                    sw.Close();
                    break;
            }


        }

        /// <summary>
        /// Calcolo 74ter
        /// </summary>

        private void Calcolo74Ter(Aziendeattivita itema, Aziendeattivitadatiannuali aada)
        {
            // Only activities with VAT regime "T" in this year are calculated here; for all others
            // the method returns with no effect.
            if (aada.RegimeIVA != "T") return;
            CalcoloPassaggio = CalcoloPassaggio + "Calcolo 74ter " + Environment.NewLine;
            ObservableCollection<Dati74ter> ld74 = new ObservableCollection<Dati74ter>();
            decimal corrispettiviImponibile = 0;
            decimal costiDeducibiliP = 0;
            foreach (var item in TotaliIvaAttivita)
            {
                Codiciiva codiceIva = ListaCodiceIva.First(x => x.Codice == item.CodiceIva);
                // VAT codes with no AgenziaViaggi classification are left out of the 74ter
                // calculation entirely.
                if (string.IsNullOrEmpty(codiceIva.AgenziaViaggi))
                    continue;
                // Amounts are grouped by VAT code, one Dati74ter per code, created the first time
                // the code appears.
                Dati74ter d74 = ld74.FirstOrDefault(x => x.CodiceIva == item.CodiceIva);
                if (d74 == null)
                {
                    d74 = new Dati74ter();
                    d74.CodiceIva = item.CodiceIva;
                    ld74.Add(d74);
                }
                // Gross values (taxable amount plus tax) are used, because the 74ter margin is
                // computed on amounts including VAT.
                decimal valore = item.Imponibile.ToDecimal() + item.Imposta.ToDecimal();
                switch (item.Registro)
                {
                    // Purchases are split by classification: "C" inside CEE, "F" outside, while
                    // "M" and "N" are mixed costs whose total goes into CostiMisti as well as into
                    // their inside or outside share.
                    case "A":
                        costiDeducibiliP = costiDeducibiliP + valore;
                        switch (codiceIva.AgenziaViaggi)
                        {
                            case "C":
                                d74.CostiDentroCEE = d74.CostiDentroCEE + valore;
                                break;
                            case "M":
                                d74.CostiMistiDentroCEE = d74.CostiMistiDentroCEE + valore;
                                d74.CostiMisti = d74.CostiMisti + valore;
                                break;
                            case "F":
                                d74.CostiFuoriCEE = d74.CostiFuoriCEE + valore;
                                break;
                            case "N":
                                d74.CostiMistiFuoriCEE = d74.CostiMistiFuoriCEE + valore;
                                d74.CostiMisti = d74.CostiMisti + valore;
                                break;
                        }
                        break;
                    // Sales and receipts go to the same revenue fields; both "F" and "N" count as
                    // revenue outside CEE.
                    case "V":
                    case "C":
                        corrispettiviImponibile = corrispettiviImponibile + valore;
                        switch (codiceIva.AgenziaViaggi)
                        {
                            case "C":
                                d74.RicaviDentroCEE = d74.RicaviDentroCEE + valore;
                                break;
                            case "M":
                                d74.RicaviMistiDentroCEE = d74.RicaviMistiDentroCEE + valore;
                                break;
                            case "F":
                                d74.RicaviFuoriCEE = d74.RicaviFuoriCEE + valore;
                                break;
                            case "N":
                                d74.RicaviFuoriCEE = d74.RicaviFuoriCEE + valore;
                                break;
                        }
                        break;
                }
            }
            // With no travel-agency revenue and no costs at all, nothing is recorded for this
            // activity.
            if (corrispettiviImponibile == 0 && costiDeducibiliP == 0)
                return;
            decimal differenzaCorrispettiviCosti = 0;
            decimal creditoCosto = 0;
            decimal totaleImponibile = 0;
            foreach (Dati74ter d74 in ld74)
            {
                Codiciiva codiceIva = ListaCodiceIva.First(x => x.Codice == d74.CodiceIva);
                if (d74.CostiMistiDentroCEE != 0)
                    d74.RapportoCostiL = FunzioniNumeriche.Arrotonda(d74.CostiMistiDentroCEE / d74.CostiMisti, 2);
                // The mixed revenue inside CEE is scaled by that ratio and divided by 100 to get
                // the taxable part of mixed revenue.
                d74.CorrispettiviImponibileM = FunzioniNumeriche.Arrotonda(d74.RicaviMistiDentroCEE * d74.RapportoCostiL / 100, 2);
                d74.CostiDeducibiliP = d74.CostiDentroCEE + d74.CostiMistiDentroCEE;
                d74.CorrispettiviImponibile = d74.RicaviDentroCEE + d74.CorrispettiviImponibileM;

                // A positive margin (revenue above deductible costs) becomes the gross taxable
                // base; otherwise the base is zero and, for codes with a non-zero rate, the excess
                // cost is kept in CreditoCosto for that code.
                if (d74.CorrispettiviImponibile > d74.CostiDeducibiliP + differenzaCorrispettiviCosti)
                {
                    d74.BaseImponibile = d74.CorrispettiviImponibile - (d74.CostiDeducibiliP + creditoCosto);
                    d74.CreditoCosto = 0;
                    creditoCosto = 0;
                }
                else
                {
                    d74.BaseImponibile = 0;
                    if (!codiceIva.Aliquota.IsNullOrZero())
                    {
                        d74.CreditoCosto = d74.CostiDeducibiliP + creditoCosto - d74.CorrispettiviImponibile;
                        creditoCosto = 0;
                    }
                    else
                        d74.CreditoCosto = 0;
                }
                decimal imponibile = 0;
                decimal imposta = 0;
                if (d74.BaseImponibile != 0)
                {
                    // The gross base is split into net and tax, for example a base of 122 at 22%
                    // gives 122 / 122 * 100 = 100 net and 22 tax.
                    imponibile = FunzioniNumeriche.Arrotonda(d74.BaseImponibile / (100 + codiceIva.Aliquota.ToDecimal()) * 100, 2);
                    imposta = d74.BaseImponibile - imponibile;

                }
                // Despite its name, totaleImponibile adds up the tax part, and that total is what
                // gets recorded.
                totaleImponibile = totaleImponibile + imposta;
            }
            if (totaleImponibile != 0)
            {
                // The tax is written on the first sales-register ("V") item whose entry for this
                // year has a tax line position; First throws if none exists.
                Vociredditi vr = ListaVociRedditi.First(x => x.Registro == "V");
                Vociredditiesercizio ve = vr.ListaEsercizi.First(x => x.Esercizio == Esercizio && x.PosizioneRigoImposta != null);
                AggiornaDatiModiva(itema.Id, vr.Id, ve.PosizioneRigoImposta.Value, totaleImponibile, 0);
            }

        }
        private void CalcoloCorrispettivi(Aziendeattivita itema)
        {
            // valorePercentuale turns shares into percentages, and valorePercentualeArrotondamento
            // is passed as the last argument of the agricultural-compensation update.
            int valorePercentuale = 100;
            int valorePercentualeArrotondamento = 2;
            CalcoloPassaggio = CalcoloPassaggio + "Calcolo corrispettivi " + Environment.NewLine;
            // The list is rebuilt on each call, so it holds only the current activity's receipts.
            ListaCorrispettivi = new ObservableCollection<DatiCorrispettivi>();
            decimal? importoCorrispettiviTotale = 0;
            decimal? importoVentilatoTotale = 0;
            string codiceIvaMax = string.Empty;

            // "AV" rows are the purchases used to spread ventilated receipts: their gross amounts
            // are summed per VAT code into ImportoAcquisti.
            foreach (var item in TotaliIvaAttivita.Where(x => x.Registro == "AV"))
            {
                DatiCorrispettivi dc = ListaCorrispettivi.FirstOrDefault(x => x.CodiceIva == item.CodiceIva);
                if (dc == null)
                {
                    dc = new DatiCorrispettivi();
                    dc.CodiceIva = item.CodiceIva;
                    ListaCorrispettivi.Add(dc);
                    // codiceIvaMax ends up as the last new code met in the "AV" rows; that group
                    // later takes the rounding remainder.
                    codiceIvaMax = item.CodiceIva;
                }
                dc.ImportoAcquisti = FunzioniNumeriche.AggiungiValore(dc.ImportoAcquisti, item.Imponibile);
                dc.ImportoAcquisti = FunzioniNumeriche.AggiungiValore(dc.ImportoAcquisti, item.Imposta);
            }

            importoCorrispettiviTotale = ListaCorrispettivi.Sum(x => x.ImportoAcquisti);
            foreach (var item in TotaliIvaAttivita.Where(x => x.Registro == "C"))
            {
                Codiciiva ci = ListaCodiceIva.First(x => x.Codice == item.CodiceIva);
                Sezionaliiva si = ListaSezionaliIva.FirstOrDefault(x => x.RegistroIVA == "C" && x.Sezionale == item.Sezionale);
                if (si == null) si = new Sezionaliiva();
                // Receipts with a ventilation code are only summed as one taxable total to be
                // spread later; other receipts are added to their own code with gross, net and tax
                // kept apart.
                if (ci.swCorrispettiviVentilazione == true)
                    importoVentilatoTotale = FunzioniNumeriche.AggiungiValore(importoVentilatoTotale, item.Imponibile);
                else
                {
                    DatiCorrispettivi dc = ListaCorrispettivi.FirstOrDefault(x => x.CodiceIva == item.CodiceIva);
                    if (dc == null)
                    {
                        dc = new DatiCorrispettivi();
                        dc.CodiceIva = item.CodiceIva;
                        ListaCorrispettivi.Add(dc);
                    }

                    dc.ImportoCorrispettivi = FunzioniNumeriche.AggiungiValore(dc.ImportoCorrispettivi, item.Imponibile);
                    dc.ImportoCorrispettivi = FunzioniNumeriche.AggiungiValore(dc.ImportoCorrispettivi, item.Imposta);
                    dc.ImponibileCorrispettivi = FunzioniNumeriche.AggiungiValore(dc.ImponibileCorrispettivi, item.Imponibile);
                    dc.ImpostaCorrispettivi = FunzioniNumeriche.AggiungiValore(dc.ImpostaCorrispettivi, item.Imposta);
                }

            }
            decimal percVentilazione = 0;
            decimal ventilatoTotale = 0;
            foreach (var item in ListaCorrispettivi)
            {
                Codiciiva ci = ListaCodiceIva.First(x => x.Codice == item.CodiceIva);
                decimal? percentuale;
                // Ventilation is spread only when there are both ventilated receipts and "AV"
                // purchases; otherwise each group keeps only its direct receipts.
                if (!importoVentilatoTotale.IsNullOrZero() && !importoCorrispettiviTotale.IsNullOrZero())
                {
                    percentuale = FunzioniNumeriche.Arrotonda(((item.ImportoAcquisti * valorePercentuale) / importoCorrispettiviTotale).Value, 4);
                    // The codiceIvaMax group takes what is left so that shares add up to exactly
                    // 100% and to the whole ventilated amount: with purchases A 300 and B 700 (B
                    // last) and 500 ventilated, A gets 30% = 150.00 and B gets 70% = 350.00.
                    if (item.CodiceIva == codiceIvaMax)
                    {
                        percentuale = 100 - percVentilazione;
                        item.ImportoVentilato = importoVentilatoTotale - ventilatoTotale;
                    }
                    else
                        item.ImportoVentilato = FunzioniNumeriche.Arrotonda(((importoVentilatoTotale * percentuale) / valorePercentuale).Value, 2);
                    item.PercentualeAcquisti = percentuale;
                    percVentilazione = percVentilazione + percentuale.Value;
                    ventilatoTotale = ventilatoTotale + item.ImportoVentilato.Value;

                    // The ventilated amount is gross, so the tax derived for this code is split
                    // off and the remainder added to the taxable amount.
                    decimal imposta = Libreria.Varie.CalcoloImposta(item.ImportoVentilato.Value, item.CodiceIva, true);
                    item.ImponibileCorrispettivi = FunzioniNumeriche.AggiungiValore(item.ImponibileCorrispettivi, item.ImportoVentilato - imposta);
                    item.ImpostaCorrispettivi = FunzioniNumeriche.AggiungiValore(item.ImpostaCorrispettivi, imposta);
                }


                item.TotaleCorrispettivi = item.ImponibileCorrispettivi + item.ImpostaCorrispettivi;


                // Each code's net and tax are posted under "VE" at its own rate, and codes with an
                // agricultural compensation rate also post the taxable amount under "VF" at that
                // rate.
                AggiornaDatiAliquota(itema, "VE", "V", ci.Aliquota, item.ImponibileCorrispettivi, item.ImpostaCorrispettivi);
                if (!ci.AgricolturaCompensazione.IsNullOrZero())
                    AggiornaDatiAliquota(itema, "VF", "AA", ci.AgricolturaCompensazione, item.ImponibileCorrispettivi, valorePercentualeArrotondamento);


                // The extra MODIVA "VE" lines are written only for codes with a non-zero taxable
                // amount.
                if (!item.ImponibileCorrispettivi.IsNullOrZero())
                    AggiornaDatiAltriRighi(itema, null, ci, "MODIVA", "VE", null, item.ImponibileCorrispettivi, item.ImpostaCorrispettivi);
            }
        }
    }
}
