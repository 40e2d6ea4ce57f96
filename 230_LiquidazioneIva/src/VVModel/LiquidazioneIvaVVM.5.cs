/*
 * Builds the purchase and sales VAT summary for one activity and prints it as a boxed table. One
 * pass over TotaliIvaAttivita looks up each line's VAT code and register section, then adds its
 * amounts into two places: a per-code row in ListaAcquistiVendite and the period totals in
 * DatiLiquidazioneAttivita. The section flags and the code's settings decide which
 * DatiLiquidazioneAttivita totals and communication boxes a line feeds. The print step then reads
 * only ListaAcquistiVendite and writes each text line through AggiornaRiga. ListaCodiciIva,
 * ListaSezionaliIva, AttivitaDatiAnnuali and DatiLiquidazioneAttivita must already be loaded
 * before the call, and the DatiLiquidazioneAttivita totals are added to here, never reset.
 */
using Libreria;
using LiquidazioneIva.Model;
using System;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;

namespace LiquidazioneIva.VVModel
{
    public partial class LiquidazioneIvaVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Register "A" lines feed the Acquisti columns and totals, register "V" lines the Vendite
        /// ones, and every other register is ignored. The itema argument is only handed on to
        /// AggiornaRiga for each printed line.
        /// </summary>
        private void CalcoloAcquistiVendite(Model.Aziendeattivita itema)
        {
            // Cleared on every call, so it ends up true only if this run creates a row from a
            // section flagged for cash accounting or tax suspension.
            swIvaPerCassa = false;
            CalcoloStampa = CalcoloStampa + "Calcolo Acquisti/Vendite " + Environment.NewLine;
            // A new list each call, so rows are built only from the current TotaliIvaAttivita and
            // are not added onto an earlier run's rows.
            ListaAcquistiVendite = new();
            LiquidazioneIva.Model.AcquistiVendite item1 = new();
            // Each TotaliIva line holds one register, section and VAT code with its base and tax
            // amounts, and it is folded into the rows and totals below.
            foreach (LibreriaContabilita.Model.TotaliIva item in TotaliIvaAttivita)
            {
                // First throws if no entry in ListaCodiciIva has this code, so every code used in
                // TotaliIvaAttivita must be in that list.
                LibreriaContabilita.Model.Codiciiva codiciiva = ListaCodiciIva.First(x => x.Codice == item.CodiceIva);
                // A register/section pair with no entry becomes an empty section. All bridator flags
                // are then null, and the line is treated as ordinary: no intra, cash, suspension
                // or agriculture.
                LibreriaContabilita.Model.Sezionaliiva sezionaliiva = ListaSezionaliIva.FirstOrDefault(x => x.RegistroIVA == item.Registro && x.Sezionale == item.Sezionale);
                if (sezionaliiva == null) sezionaliiva = new();
                // Only codes with an empty or null BeniUsati are counted; lines for the other
                // codes add to no row and no total here.
                if (String.IsNullOrEmpty(codiciiva.BeniUsati))
                {
                    switch (item.Registro)
                    {
                        case "A":
                            // Rows are keyed by VAT code plus the swOmaggio flag, and the key
                            // compares swOmaggio exactly, so null and false make two separate rows
                            // for the same code.
                            item1 = ListaAcquistiVendite.FirstOrDefault(x => x.CodiceIva == item.CodiceIva && x.swOmaggio == item.swOmaggio);
                            if (item1 == null)
                            {
                                item1 = new();
                                item1.CodiceIva = item.CodiceIva;
                                item1.swOmaggio = item.swOmaggio;
                                // The rate shown in the Comp. column is the code's Aliquota,
                                // unless AgricolturaCompensazione is set and non-zero, which then
                                // takes its place.
                                item1.Compensazione = codiciiva.Aliquota;
                                if (!codiciiva.AgricolturaCompensazione.IsNullOrZero()) item1.Compensazione = codiciiva.AgricolturaCompensazione;
                                item1.DescrizioneCodiceIva = codiciiva.Descrizione;
                                // ArticoloEsenzione, when present, replaces the description, and
                                // gift rows get " Omaggio" added after it so they stand apart from
                                // the normal row for the same code.
                                if (!string.IsNullOrEmpty(codiciiva.ArticoloEsenzione)) item1.DescrizioneCodiceIva = codiciiva.ArticoloEsenzione;
                                if (item.swOmaggio == true) item1.DescrizioneCodiceIva = item1.DescrizioneCodiceIva + " Omaggio";
                                ListaAcquistiVendite.Add(item1);
                                // The cash or suspension flag is checked only when a row is first
                                // created; later lines that join an existing row do not set
                                // swIvaPerCassa.
                                if (sezionaliiva.swIvaPerCassa == true || sezionaliiva.swSospensioneImposta == true)
                                    swIvaPerCassa = true;
                            }
                            // The row's four purchase amounts include every line with this key,
                            // gift or not, so the printed table mixes in amounts that the totals
                            // below keep apart.
                            item1.ImponibileAcquisti = item1.ImponibileAcquisti.AggiungiValore(item.Imponibile);
                            item1.ImpostaAcquisti = item1.ImpostaAcquisti.AggiungiValore(item.Imposta);
                            item1.ImponibileIndetraibile = item1.ImponibileIndetraibile.AggiungiValore(item.ImponibileIndetraibile);
                            item1.ImpostaIndetraibile = item1.ImpostaIndetraibile.AggiungiValore(item.ImpostaIndetraibile);
                            // A null swOmaggio counts as not a gift, so those lines go into the
                            // main purchase totals and only true goes into the Omaggio totals.
                            if (item.swOmaggio == null || item.swOmaggio == false)
                            {
                                DatiLiquidazioneAttivita.AcquistiImponibile = DatiLiquidazioneAttivita.AcquistiImponibile.AggiungiValore(item.Imponibile);
                                DatiLiquidazioneAttivita.AcquistiImposta = DatiLiquidazioneAttivita.AcquistiImposta.AggiungiValore(item.Imposta);
                                DatiLiquidazioneAttivita.AcquistiImponibileIndetraibile = DatiLiquidazioneAttivita.AcquistiImponibileIndetraibile.AggiungiValore(item.ImponibileIndetraibile);
                                DatiLiquidazioneAttivita.AcquistiImpostaIndetraibile = DatiLiquidazioneAttivita.AcquistiImpostaIndetraibile.AggiungiValore(item.ImpostaIndetraibile);
                            }
                            else
                            {
                                DatiLiquidazioneAttivita.AcquistiImponibileOmaggio = DatiLiquidazioneAttivita.AcquistiImponibileOmaggio.AggiungiValore(item.Imponibile);
                                DatiLiquidazioneAttivita.AcquistiImpostaOmaggio = DatiLiquidazioneAttivita.AcquistiImpostaOmaggio.AggiungiValore(item.Imposta);
                                DatiLiquidazioneAttivita.AcquistiImponibileIndetraibileOmaggio = DatiLiquidazioneAttivita.AcquistiImponibileIndetraibileOmaggio.AggiungiValore(item.ImponibileIndetraibile);
                                DatiLiquidazioneAttivita.AcquistiImpostaIndetraibileOmaggio = DatiLiquidazioneAttivita.AcquistiImpostaIndetraibileOmaggio.AggiungiValore(item.ImpostaIndetraibile);
                            }
                            // Intra purchases are added to the Cee totals in addition to the main
                            // totals, not in place of them.
                            if (sezionaliiva.swIntraAcquisti == true)
                            {
                                DatiLiquidazioneAttivita.AcquistiCeeImponibile = DatiLiquidazioneAttivita.AcquistiCeeImponibile.AggiungiValore(item.Imponibile);
                                DatiLiquidazioneAttivita.AcquistiCeeImposta = DatiLiquidazioneAttivita.AcquistiCeeImposta.AggiungiValore(item.Imposta);
                            }
                            if (sezionaliiva.swAgricolturaConfTerzi == true)
                            {
                                DatiLiquidazioneAttivita.AcquistiAgricolturaTerziImponibile = DatiLiquidazioneAttivita.AcquistiAgricolturaTerziImponibile.AggiungiValore(item.Imponibile);
                                DatiLiquidazioneAttivita.AcquistiAgricolturaTerziImposta = DatiLiquidazioneAttivita.AcquistiAgricolturaTerziImposta.AggiungiValore(item.Imposta);
                            }
                            // For a pro-rata activity, codes marked CalcoloProRata move their
                            // deductible tax into AcquistiProrata and take the line out of the
                            // main purchase totals. Example: Imposta 22.00 with
                            // ImpostaIndetraibile 2.00 adds 20.00 to AcquistiProrata, and a
                            // non-gift line that first added 22.00 to AcquistiImposta is then
                            // taken off it again, for a net change of 0.
                            if (!AttivitaDatiAnnuali.ProRata.IsNullOrZero() && codiciiva.CalcoloProRata)
                            {
                                DatiLiquidazioneAttivita.AcquistiProrata = DatiLiquidazioneAttivita.AcquistiProrata.AggiungiValore(item.Imposta);
                                DatiLiquidazioneAttivita.AcquistiProrata = DatiLiquidazioneAttivita.AcquistiProrata.SottraiValore(item.ImpostaIndetraibile);
                                DatiLiquidazioneAttivita.AcquistiImponibile = DatiLiquidazioneAttivita.AcquistiImponibile.SottraiValore(item.Imponibile);
                                DatiLiquidazioneAttivita.AcquistiImposta = DatiLiquidazioneAttivita.AcquistiImposta.SottraiValore(item.Imposta);
                                DatiLiquidazioneAttivita.AcquistiImponibileIndetraibile = DatiLiquidazioneAttivita.AcquistiImponibileIndetraibile.SottraiValore(item.ImponibileIndetraibile);
                                DatiLiquidazioneAttivita.AcquistiImpostaIndetraibile = DatiLiquidazioneAttivita.AcquistiImpostaIndetraibile.SottraiValore(item.ImpostaIndetraibile);
                            }
                            // Reverse charge is counted only for lines from sections that are not
                            // flagged intra, so an intra reverse-charge line lands in the Cee
                            // totals and not in both.
                            if (codiciiva.AutofatturaReverseCharge && (sezionaliiva.swIntraAcquisti == null || sezionaliiva.swIntraAcquisti == false))
                            {
                                DatiLiquidazioneAttivita.AcquistiReverseImponibile = DatiLiquidazioneAttivita.AcquistiReverseImponibile.AggiungiValore(item.Imponibile);
                                DatiLiquidazioneAttivita.AcquistiReverseImposta = DatiLiquidazioneAttivita.AcquistiReverseImposta.AggiungiValore(item.Imposta);
                            }
                            // The purchase side also switches on ComunicazioneDatiIvaVendite.
                            // Value 1 adds only to the cd21 total, values 2 to 5 add to cd21 and
                            // to one sub-box, values 6 and 7 fill the gold and silver or scrap
                            // base and tax boxes without touching cd21, and any other value adds
                            // nothing.
                            switch (codiciiva.ComunicazioneDatiIvaVendite)
                            {
                                case 1: DatiLiquidazioneAttivita.cd21OperazioniPassive = DatiLiquidazioneAttivita.cd21OperazioniPassive.AggiungiValore(item.Imponibile); break;
                                case 2:
                                    DatiLiquidazioneAttivita.cd21OperazioniPassive = DatiLiquidazioneAttivita.cd21OperazioniPassive.AggiungiValore(item.Imponibile);
                                    DatiLiquidazioneAttivita.cd22OperazioniPassiveNonImponibili = DatiLiquidazioneAttivita.cd22OperazioniPassiveNonImponibili.AggiungiValore(item.Imponibile);
                                    break;
                                case 3:
                                    DatiLiquidazioneAttivita.cd21OperazioniPassive = DatiLiquidazioneAttivita.cd21OperazioniPassive.AggiungiValore(item.Imponibile);
                                    DatiLiquidazioneAttivita.cd23OperazioniPassiveEsenti = DatiLiquidazioneAttivita.cd23OperazioniPassiveEsenti.AggiungiValore(item.Imponibile);
                                    break;
                                case 4:
                                    DatiLiquidazioneAttivita.cd21OperazioniPassive = DatiLiquidazioneAttivita.cd21OperazioniPassive.AggiungiValore(item.Imponibile);
                                    DatiLiquidazioneAttivita.cd24OperazioniPassiveAcquistiIntra = DatiLiquidazioneAttivita.cd24OperazioniPassiveAcquistiIntra.AggiungiValore(item.Imponibile);
                                    break;
                                case 5:
                                    DatiLiquidazioneAttivita.cd21OperazioniPassive = DatiLiquidazioneAttivita.cd21OperazioniPassive.AggiungiValore(item.Imponibile);
                                    DatiLiquidazioneAttivita.cd25OperazioniPassiveBeniStrumentali = DatiLiquidazioneAttivita.cd25OperazioniPassiveBeniStrumentali.AggiungiValore(item.Imponibile);
                                    break;
                                case 6:
                                    DatiLiquidazioneAttivita.cd31OroArgentoImponibile = DatiLiquidazioneAttivita.cd31OroArgentoImponibile.AggiungiValore(item.Imponibile);
                                    DatiLiquidazioneAttivita.cd32OroArgentoImposta = DatiLiquidazioneAttivita.cd32OroArgentoImposta.AggiungiValore(item.Imposta);
                                    break;
                                case 7:
                                    DatiLiquidazioneAttivita.cd33RottamiImponibile = DatiLiquidazioneAttivita.cd33RottamiImponibile.AggiungiValore(item.Imponibile);
                                    DatiLiquidazioneAttivita.cd34RottamiImposta = DatiLiquidazioneAttivita.cd34RottamiImposta.AggiungiValore(item.Imposta);
                                    break;
                            }
                            // Cash accounting wins over suspension: a section with both flags adds
                            // its tax only to AcquistiImpostaIvaCassa.
                            if (sezionaliiva.swIvaPerCassa == true)
                                DatiLiquidazioneAttivita.AcquistiImpostaIvaCassa = DatiLiquidazioneAttivita.AcquistiImpostaIvaCassa.AggiungiValore(item.Imposta);
                            else if (sezionaliiva.swSospensioneImposta == true)
                                DatiLiquidazioneAttivita.AcquistiImpostaSospensionePagamento = DatiLiquidazioneAttivita.AcquistiImpostaSospensionePagamento.AggiungiValore(item.Imposta);
                            break;
                        case "V":
                            // The sales row is found or created with the same key and the same
                            // rate and description rules as the purchase case, so a code used on
                            // both registers shares one row.
                            item1 = ListaAcquistiVendite.FirstOrDefault(x => x.CodiceIva == item.CodiceIva && x.swOmaggio == item.swOmaggio);
                            if (item1 == null)
                            {
                                item1 = new();
                                item1.CodiceIva = item.CodiceIva;
                                item1.swOmaggio = item.swOmaggio;
                                item1.Compensazione = codiciiva.Aliquota;
                                if (!codiciiva.AgricolturaCompensazione.IsNullOrZero()) item1.Compensazione = codiciiva.AgricolturaCompensazione;
                                item1.DescrizioneCodiceIva = codiciiva.Descrizione;
                                if (!string.IsNullOrEmpty(codiciiva.ArticoloEsenzione)) item1.DescrizioneCodiceIva = codiciiva.ArticoloEsenzione;
                                if (item.swOmaggio == true) item1.DescrizioneCodiceIva = item1.DescrizioneCodiceIva + " Omaggio";
                                ListaAcquistiVendite.Add(item1);
                                if (sezionaliiva.swIvaPerCassa == true || sezionaliiva.swSospensioneImposta == true)
                                    swIvaPerCassa = true;
                            }
                            // Sales rows carry only base and tax; the non-deductible columns are
                            // left to the purchase side.
                            item1.ImponibileVendite = item1.ImponibileVendite.AggiungiValore(item.Imponibile);
                            item1.ImpostaVendite = item1.ImpostaVendite.AggiungiValore(item.Imposta);
                            if (item.swOmaggio == null || item.swOmaggio == false)
                            {
                                DatiLiquidazioneAttivita.VenditeImponibile = DatiLiquidazioneAttivita.VenditeImponibile.AggiungiValore(item.Imponibile);
                                DatiLiquidazioneAttivita.VenditeImposta = DatiLiquidazioneAttivita.VenditeImposta.AggiungiValore(item.Imposta);
                            }
                            else
                            {
                                DatiLiquidazioneAttivita.VenditeImponibileOmaggio = DatiLiquidazioneAttivita.VenditeImponibileOmaggio.AggiungiValore(item.Imponibile);
                                DatiLiquidazioneAttivita.VenditeImpostaOmaggio = DatiLiquidazioneAttivita.VenditeImpostaOmaggio.AggiungiValore(item.Imposta);
                            }
                            // On sales only values 1 to 5 are handled; 6 and 7 add nothing here.
                            // Each of those values adds to cd11 plus bridator own sub-box.
                            switch (codiciiva.ComunicazioneDatiIvaVendite)
                            {
                                case 1: DatiLiquidazioneAttivita.cd11OperazioniAttive = DatiLiquidazioneAttivita.cd11OperazioniAttive.AggiungiValore(item.Imponibile); break;
                                case 2:
                                    DatiLiquidazioneAttivita.cd11OperazioniAttive = DatiLiquidazioneAttivita.cd11OperazioniAttive.AggiungiValore(item.Imponibile);
                                    DatiLiquidazioneAttivita.cd12OperazioniAttiveNonImponibili = DatiLiquidazioneAttivita.cd12OperazioniAttiveNonImponibili.AggiungiValore(item.Imponibile);
                                    break;
                                case 3:
                                    DatiLiquidazioneAttivita.cd11OperazioniAttive = DatiLiquidazioneAttivita.cd11OperazioniAttive.AggiungiValore(item.Imponibile);
                                    DatiLiquidazioneAttivita.cd13OperazioniAttiveEsenti = DatiLiquidazioneAttivita.cd13OperazioniAttiveEsenti.AggiungiValore(item.Imponibile);
                                    break;
                                case 4:
                                    DatiLiquidazioneAttivita.cd11OperazioniAttive = DatiLiquidazioneAttivita.cd11OperazioniAttive.AggiungiValore(item.Imponibile);
                                    DatiLiquidazioneAttivita.cd14OperazioniAttiveCessioniIntra = DatiLiquidazioneAttivita.cd14OperazioniAttiveCessioniIntra.AggiungiValore(item.Imponibile);
                                    break;
                                case 5:
                                    DatiLiquidazioneAttivita.cd11OperazioniAttive = DatiLiquidazioneAttivita.cd11OperazioniAttive.AggiungiValore(item.Imponibile);
                                    DatiLiquidazioneAttivita.cd15OperazioniAttiveBeniStrumentali = DatiLiquidazioneAttivita.cd15OperazioniAttiveBeniStrumentali.AggiungiValore(item.Imponibile);
                                    break;
                            }
                            // For intra sales, a code with AgricolturaIvaTeorica adds a
                            // theoretical tax instead of the Cee totals, and the other codes add
                            // base and tax to the Cee totals.
                            if (sezionaliiva.swIntraVendite == true)
                            {
                                if (codiciiva.AgricolturaIvaTeorica == true)
                                {
                                    // Theoretical tax is the base times the compensation rate,
                                    // rounded to 2 decimals: base 1000.00 at 6.4 gives 1000.00 ×
                                    // 6.4 / 100 = 64.00. When the compensation rate equals the
                                    // code's Aliquota, the recorded Imposta is used as it stands.
                                    decimal _valore = Libreria.FunzioniNumeriche.Arrotonda((item.Imponibile * codiciiva.AgricolturaCompensazione).Value / 100, 2);
                                    if (codiciiva.AgricolturaCompensazione == codiciiva.Aliquota) _valore = item.Imposta.Value;
                                    DatiLiquidazioneAttivita.VenditeIvaTeorica = DatiLiquidazioneAttivita.VenditeIvaTeorica.AggiungiValore(_valore);
                                }
                                else
                                {
                                    DatiLiquidazioneAttivita.VenditeCeeImponibile = DatiLiquidazioneAttivita.VenditeCeeImponibile.AggiungiValore(item.Imponibile);
                                    DatiLiquidazioneAttivita.VenditeCeeImposta = DatiLiquidazioneAttivita.VenditeCeeImposta.AggiungiValore(item.Imposta);
                                }
                            }
                            // Agricultural sales sections always add the line's tax to
                            // VenditeProdottiAgricoli; the compensation step below runs only when
                            // the code has a non-zero compensation rate.
                            if (sezionaliiva.swAgricolturaVendite == true)
                            {
                                DatiLiquidazioneAttivita.VenditeProdottiAgricoli = DatiLiquidazioneAttivita.VenditeProdottiAgricoli.AggiungiValore(item.Imposta);
                                if (!codiciiva.AgricolturaCompensazione.IsNullOrZero())
                                {
                                    if (codiciiva.AgricolturaIvaTeorica == true)
                                    {
                                        decimal _valore = Libreria.FunzioniNumeriche.Arrotonda((item.Imponibile * codiciiva.AgricolturaCompensazione).Value / 100, 2);
                                        if (codiciiva.AgricolturaCompensazione == codiciiva.Aliquota) _valore = item.Imposta.Value;
                                        DatiLiquidazioneAttivita.VenditeIvaTeorica = DatiLiquidazioneAttivita.VenditeIvaTeorica.AggiungiValore(_valore);
                                    }
                                    else
                                    {
                                        // Same rounded base × rate / 100 value as the theoretical
                                        // branch, but it goes to CompensazioneVendite because the
                                        // code does not use theoretical tax.
                                        decimal _valore = Libreria.FunzioniNumeriche.Arrotonda((item.Imponibile * codiciiva.AgricolturaCompensazione).Value / 100, 2);
                                        if (codiciiva.AgricolturaCompensazione == codiciiva.Aliquota) _valore = item.Imposta.Value;
                                        DatiLiquidazioneAttivita.CompensazioneVendite = DatiLiquidazioneAttivita.CompensazioneVendite.AggiungiValore(_valore);
                                    }
                                }
                            }
                            // Sections flagged for member contributions also add their tax to
                            // VenditeProdottiAgricoli, and with a compensation rate the rounded
                            // compensation value goes to VenditeConferimentiSoci.
                            if (sezionaliiva.swAgricolturaConfSoci == true) DatiLiquidazioneAttivita.VenditeProdottiAgricoli = DatiLiquidazioneAttivita.VenditeProdottiAgricoli.AggiungiValore(item.Imposta);
                            if (sezionaliiva.swAgricolturaConfSoci == true && !codiciiva.AgricolturaCompensazione.IsNullOrZero())
                            {
                                decimal _valore = Libreria.FunzioniNumeriche.Arrotonda((item.Imponibile * codiciiva.AgricolturaCompensazione).Value / 100, 2);
                                if (codiciiva.AgricolturaCompensazione == codiciiva.Aliquota) _valore = item.Imposta.Value;
                                DatiLiquidazioneAttivita.VenditeConferimentiSoci = DatiLiquidazioneAttivita.VenditeConferimentiSoci.AggiungiValore(_valore);
                            }
                            // As for purchases, cash accounting takes priority over suspension on
                            // collection when both flags are set.
                            if (sezionaliiva.swIvaPerCassa == true)
                                DatiLiquidazioneAttivita.VenditeImpostaIvaCassa = DatiLiquidazioneAttivita.VenditeImpostaIvaCassa.AggiungiValore(item.Imposta);
                            else if (sezionaliiva.swSospensioneImposta == true)
                                DatiLiquidazioneAttivita.VenditeImpostaSospensioneIncasso = DatiLiquidazioneAttivita.VenditeImpostaSospensioneIncasso.AggiungiValore(item.Imposta);
                            // Split payment is found by an exact match on the code's
                            // DescrizioneStampa text, so any change in case or wording leaves
                            // VenditeSplitPayment empty.
                            if (codiciiva.DescrizioneStampa == "SPLIT PAYMENT - SCISSIONE DEI PAGAMENTI")
                                DatiLiquidazioneAttivita.VenditeSplitPayment = DatiLiquidazioneAttivita.VenditeSplitPayment.AggiungiValore(item.Imposta);
                            break;
                        // Registers other than "A" and "V" fall through here and leave both the
                        // rows and the totals as they were.
                        default: break;
                    }
                }
            }
            // The table is printed only when at least one row was built; with no rows nothing is
            // written, not even the header.
            if (ListaAcquistiVendite.Count() != 0)
            {
                // The page counter is advanced here only when ListaCorrispettivi is empty.
                if (ListaCorrispettivi.Count() == 0) Pagina++;
                string buffer = string.Empty;
                // Each border and header line is a fixed string whose three boxes are 45, 55 and
                // 27 characters wide, and the data lines below are padded to the same widths.
                buffer = "┌─────────────────────────────────────────────┬───────────────────────────────────────────────────────┬───────────────────────────┐";
                AggiornaRiga(buffer, itema);
                buffer = "│                                             │                    I.V.A. ACQUISTI                    │       I.V.A. VENDITE      │";
                AggiornaRiga(buffer, itema);
                buffer = "├─────────────────────────────────────────────┼───────────────────────────────────────────────────────┼───────────────────────────┤";
                AggiornaRiga(buffer, itema);
                buffer = "│IVA    Comp. Descrizione                     │    Imponibile      Imposta  Imp. indetr. I.V.A. indet.│   Imponibile       Imposta│";
                AggiornaRiga(buffer, itema);
                buffer = "├─────────────────────────────────────────────┼───────────────────────────────────────────────────────┼───────────────────────────┤";
                AggiornaRiga(buffer, itema);
                // Rows print in CodiceIva order, whatever order they were created in.
                foreach (LiquidazioneIva.Model.AcquistiVendite riga in ListaAcquistiVendite.OrderBy(x => x.CodiceIva))
                {
                    // A row prints only if one of these five amounts is non-zero, so a row whose
                    // only value is ImponibileIndetraibile is left out of the table, though it
                    // still counts in the totals line.
                    if (!riga.ImponibileAcquisti.IsNullOrZero() || !riga.ImpostaAcquisti.IsNullOrZero() || !riga.ImpostaIndetraibile.IsNullOrZero()
                        || !riga.ImponibileVendite.IsNullOrZero() || !riga.ImpostaVendite.IsNullOrZero())
                    {
                        buffer = string.Empty;
                        // The first box adds up to 45 characters: the code padded to 6 plus a
                        // space, the rate in 6, and the description in 32.
                        buffer = buffer + "│" + Libreria.FunzioniStringhe.PadRight(riga.CodiceIva, 6) + " ";
                        // The rate uses the "##.00" format in 5 characters plus a space, so 22
                        // prints as "22.00" and 4 as " 4.00"; a null or zero rate leaves 6 blanks.
                        if (!riga.Compensazione.IsNullOrZero()) buffer = buffer + Libreria.FunzioniStringhe.PadLeft(riga.Compensazione.Value.ToString("##.00"), 5) + " "; else buffer = buffer + Libreria.FunzioniStringhe.PadLeft("", 6);
                        buffer = buffer + Libreria.FunzioniStringhe.PadRight(riga.DescrizioneCodiceIva, 32) + "│";
                        // Each amount fills 13 characters plus one separator, so four purchase
                        // columns take 14+14+14+13 = 55 and the two sales columns 14+13 = 27,
                        // matching the header boxes. An empty or zero amount prints as blanks of
                        // the same width.
                        if (!riga.ImponibileAcquisti.IsNullOrZero()) buffer = buffer + Libreria.FunzioniStringhe.PadLeft(riga.ImponibileAcquisti.Value.ToString("##,###,###.00"), 13) + " "; else buffer = buffer + Libreria.FunzioniStringhe.PadLeft("", 14);
                        if (!riga.ImpostaAcquisti.IsNullOrZero()) buffer = buffer + Libreria.FunzioniStringhe.PadLeft(riga.ImpostaAcquisti.Value.ToString("##,###,###.00"), 13) + " "; else buffer = buffer + Libreria.FunzioniStringhe.PadLeft("", 14);
                        // The last two purchase columns write the blank and the separator or
                        // border apart, which keeps the same width as the filled case.
                        if (!riga.ImponibileIndetraibile.IsNullOrZero()) buffer = buffer + Libreria.FunzioniStringhe.PadLeft(riga.ImponibileIndetraibile.Value.ToString("##,###,###.00"), 13) + " "; else buffer = buffer + Libreria.FunzioniStringhe.PadLeft("", 13) + " ";
                        if (!riga.ImpostaIndetraibile.IsNullOrZero()) buffer = buffer + Libreria.FunzioniStringhe.PadLeft(riga.ImpostaIndetraibile.Value.ToString("##,###,###.00"), 13) + "│"; else buffer = buffer + Libreria.FunzioniStringhe.PadLeft("", 13) + "│";
                        if (!riga.ImponibileVendite.IsNullOrZero()) buffer = buffer + Libreria.FunzioniStringhe.PadLeft(riga.ImponibileVendite.Value.ToString("##,###,###.00"), 13) + " "; else buffer = buffer + Libreria.FunzioniStringhe.PadLeft("", 14);
                        if (!riga.ImpostaVendite.IsNullOrZero()) buffer = buffer + Libreria.FunzioniStringhe.PadLeft(riga.ImpostaVendite.Value.ToString("##,###,###.00"), 13) + "│"; else buffer = buffer + Libreria.FunzioniStringhe.PadLeft("", 13) + "│";
                        AggiornaRiga(buffer, itema);
                    }
                }
                buffer = "├─────────────────────────────────────────────┼───────────────────────────────────────────────────────┼───────────────────────────┤";
                AggiornaRiga(buffer, itema);
                // Totals are worked out again from ListaAcquistiVendite, so gift rows are part of
                // these figures even though DatiLiquidazioneAttivita keeps them apart.
                decimal? importo = null;
                buffer = string.Empty;
                // "TOTALI" is right-aligned in 44 characters plus a space, filling the same
                // 45-character first box as the data rows.
                buffer = buffer + "│" + Libreria.FunzioniStringhe.PadLeft("TOTALI", 44) + " │";
                // Sum over nullable decimals skips null values and returns 0 for no values, so
                // importo is never null here and the check only blanks a zero total.
                importo = ListaAcquistiVendite.Sum(x => x.ImponibileAcquisti);
                if (!importo.IsNullOrZero()) buffer = buffer + Libreria.FunzioniStringhe.PadLeft(importo.Value.ToString("##,###,###.00"), 13) + " "; else buffer = buffer + Libreria.FunzioniStringhe.PadLeft("", 14);
                importo = ListaAcquistiVendite.Sum(x => x.ImpostaAcquisti);
                if (!importo.IsNullOrZero()) buffer = buffer + Libreria.FunzioniStringhe.PadLeft(importo.Value.ToString("##,###,###.00"), 13) + " "; else buffer = buffer + Libreria.FunzioniStringhe.PadLeft("", 14);
                importo = ListaAcquistiVendite.Sum(x => x.ImponibileIndetraibile);
                if (!importo.IsNullOrZero()) buffer = buffer + Libreria.FunzioniStringhe.PadLeft(importo.Value.ToString("##,###,###.00"), 13) + " "; else buffer = buffer + Libreria.FunzioniStringhe.PadLeft("", 13) + " ";
                importo = ListaAcquistiVendite.Sum(x => x.ImpostaIndetraibile);
                if (!importo.IsNullOrZero()) buffer = buffer + Libreria.FunzioniStringhe.PadLeft(importo.Value.ToString("##,###,###.00"), 13) + "│"; else buffer = buffer + Libreria.FunzioniStringhe.PadLeft("", 13) + "│";
                importo = ListaAcquistiVendite.Sum(x => x.ImponibileVendite);
                if (!importo.IsNullOrZero()) buffer = buffer + Libreria.FunzioniStringhe.PadLeft(importo.Value.ToString("##,###,###.00"), 13) + " "; else buffer = buffer + Libreria.FunzioniStringhe.PadLeft("", 14);
                importo = ListaAcquistiVendite.Sum(x => x.ImpostaVendite);
                if (!importo.IsNullOrZero()) buffer = buffer + Libreria.FunzioniStringhe.PadLeft(importo.Value.ToString("##,###,###.00"), 13) + "│"; else buffer = buffer + Libreria.FunzioniStringhe.PadLeft("", 13) + "│";
                AggiornaRiga(buffer, itema);
                // The closing border ends the table; any further output from AggiornaRiga starts
                // after this line.
                buffer = "└─────────────────────────────────────────────┴───────────────────────────────────────────────────────┴───────────────────────────┘";
                AggiornaRiga(buffer, itema);
            }
        }
    }
}
