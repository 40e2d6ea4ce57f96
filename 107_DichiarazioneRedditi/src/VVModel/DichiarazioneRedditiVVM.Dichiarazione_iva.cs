/*
 * Builds one fixed-width VAT record for the current year and writes it as a single line to the
 * given StreamWriter. It first loads the year's periodic VAT settlements into
 * ListaLiquidazioniIva. For each settlement it turns the period into an item code, looks that code
 * up in ListaVociRedditi, and writes the amount at the position stored for this year. The three
 * switch branches run the same steps and differ only in record width. A year outside the listed
 * cases writes nothing at all.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Libreria;

namespace DichiarazioneRedditi.VVModel
{
    public partial class DichiarazioneRedditiVVM
    {
        /// <summary>
        /// Needs at least one activity in ListaAttivita, because First throws on an empty list.
        /// Replaces ListaLiquidazioniIva, so any code reading that list afterwards sees this year's
        /// settlements.
        /// </summary>
        private void CreaIva_ae(StreamWriter sw)
        {
            // The trace line is appended before any lookup, so it appears in CalcoloPassaggio even
            // if a later step throws.
            CalcoloPassaggio = CalcoloPassaggio + "Iva_ae - dettaglio liquidazioni " + Environment.NewLine;

            String rigo = String.Empty;
            var attivitaPrincipale = ListaAttivita.First();
            // The null-forgiving operator below only silences the compiler. If the activity has no
            // entry for Esercizio, reading PeriodicitaIva still throws NullReferenceException.
            var annuale = attivitaPrincipale.ListaEsercizi.FirstOrDefault(x => x.Anno == this.Esercizio);
            // The year's periodicity and fourth-quarter payment flag are passed straight through,
            // so they decide which periods the returned settlements cover.
            ListaLiquidazioniIva = LibreriaContabilita.LiquidazioneIva.GetLiquidazioneIva(this.Esercizio, annuale!.PeriodicitaIva, annuale!.VersamentoIVTrimestre);
            
            // Each year group has bridator own record length. The per-item positions come from
            // ListaVociRedditi for the matching year, so the three branches differ only in their
            // total width.
            switch(Esercizio)
            {
                case 2017:
                case 2018:
                    {


                        // Starts from 562 spaces, so any slot that no settlement fills stays blank
                        // in the written line.
                        rigo = new string(' ', 562);
                        // The tax code uses 16 as the size argument and 4 as the position, and the
                        // "0" uses size 1 at position 21. The other branches place these two
                        // values identically.
                        rigo = FunzioniStringhe.InserimentoValore(rigo, this.AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
                        rigo = FunzioniStringhe.InserimentoValore(rigo, "0", 1, 21);

                        foreach (var d in ListaLiquidazioniIva)
                        {
                            // The December settlement gets no period slot for annual filers. It
                            // also gets none for quarterly filers without the fourth-quarter
                            // payment flag, where a null flag counts as false. This exclusion does
                            // not stop the advance-payment block further down.
                            Boolean Considera = true;
                            if (d.Mese == 12)
                            {
                                if (annuale.PeriodicitaIva == "A") Considera = false;
                                if (annuale.PeriodicitaIva == "T" && !annuale.VersamentoIVTrimestre.GetValueOrDefault()) Considera = false;
                            }
                            Decimal importo = 0;
                            string? codicerigo = null;
                            int numeroriga = 0;
                            // The custom format has a positive and a negative section, so a
                            // negative amount keeps bridator minus sign. Bridator "." takes the current
                            // culture's decimal separator, which is why commas are swapped for
                            // dots later.
                            String FormatoStringa = "############.00;-############.00";

                            if (Considera)
                            {
                                // A settlement numbered 13 or higher never gets a period slot, and
                                // the advance-payment block only looks at month 12, so such a
                                // settlement writes nothing.
                                if (d.Mese < 13)
                                {
                                    numeroriga = d.Mese;
                                    // Quarterly settlements carry the quarter's last month, so
                                    // integer division maps 3, 6, 9 and 12 to quarters 1 to 4. For
                                    // example, month 6 gives LP02T when quarterly and LP06 when
                                    // monthly.
                                    if (annuale.PeriodicitaIva == "T") numeroriga = numeroriga / 3;
                                    codicerigo = "LP" + numeroriga.ToString("00");
                                    if (annuale.PeriodicitaIva == "T")
                                        codicerigo += "T";
                                    // A period with neither a credit nor a due amount writes
                                    // nothing and leaves bridator slot blank.
                                    if (!FunzioniNumeriche.IsNullOrZero(d.VP14IvaACredito) ||
                                        !FunzioniNumeriche.IsNullOrZero(d.VP14IvaDaVersare))
                                    {
                                        // Credit is checked before debit. If both are nonzero and
                                        // the debit clears the minimum, the debit amount
                                        // overwrites the credit and the code ends in "CD", for
                                        // example LP03TCD. A lone debit at or below
                                        // ImportoMinimoVersamentoIva leaves the bare code and an
                                        // amount of 0, so a zero is written only if that bare code
                                        // is an item.
                                        if (!FunzioniNumeriche.IsNullOrZero(d.VP14IvaACredito))
                                        {
                                            importo = FunzioniNumeriche.ToDecimal(d.VP14IvaACredito);
                                            codicerigo += "C";
                                        }

                                        if (!FunzioniNumeriche.IsNullOrZero(d.VP14IvaDaVersare) &&
                                            d.VP14IvaDaVersare > DgContabilita.ImportoMinimoVersamentoIva)
                                        {
                                            importo = FunzioniNumeriche.ToDecimal(d.VP14IvaDaVersare);
                                            codicerigo += "D";
                                        }

                                        // A code not found in ListaVociRedditi, or an item with no
                                        // entry for this year, is skipped without error and its
                                        // slot stays blank.
                                        var rigoliquidazione = this.ListaVociRedditi.FirstOrDefault(x => x.Codice == codicerigo);
                                        if (rigoliquidazione is { })
                                        {
                                            var esercizio =
                                                rigoliquidazione.ListaEsercizi.FirstOrDefault(x =>
                                                    x.Esercizio == this.Esercizio);
                                            if (esercizio is { })
                                            {
                                                // The item's NumeroCifre sets the padded width. For
                                                // example, 1234.5 formats as "1234,50" under a comma
                                                // culture and becomes "1234.50". Amounts below 1 get
                                                // no leading digit, so 0.5 gives ".50".
                                                var importostring = FunzioniStringhe.PadLeft(importo.ToString(FormatoStringa),
                                                    rigoliquidazione.NumeroCifre);
                                                importostring = importostring.Replace(",", ".");
                                                // Each amount is placed at bridator year-specific
                                                // position, using 15 as the size argument.
                                                rigo = FunzioniStringhe.InserimentoValore(rigo, importostring, 15,
                                                    esercizio.PosizioneRigoImporto);
                                            }
                                        }
                                    }
                                }
                            }

                            // The advance payment is written for month 12 whatever Considera says,
                            // so annual filers get it too. This uses First rather than
                            // FirstOrDefault, so an LPACC item must exist in ListaVociRedditi or
                            // the call throws.
                            if (d.Mese == 12 && !FunzioniNumeriche.IsNullOrZero(d.VP13AccontoDovuto))
                            {
                                var rigoacconto = this.ListaVociRedditi.First(x => x.Codice == "LPACC");
                                var esercizio =
                                    rigoacconto.ListaEsercizi.FirstOrDefault(x =>
                                        x.Esercizio == this.Esercizio);
                                if (esercizio is { })
                                {
                                    // The advance uses the same format and dot replacement as the
                                    // period amounts, padded to the LPACC item's own NumeroCifre.
                                    var importostring =
                                        FunzioniStringhe.PadLeft(
                                            FunzioniNumeriche.ToDecimal(d.VP13AccontoDovuto)
                                                .ToString(FormatoStringa), rigoacconto.NumeroCifre);
                                    importostring = importostring.Replace(",", ".");
                                    rigo = FunzioniStringhe.InserimentoValore(rigo, importostring, 15,
                                        esercizio.PosizioneRigoImporto);
                                }
                            }
                        }

                        // Pads the record back to the layout's length before writing, so every
                        // line has the same fixed width even if inserts changed bridator size.
                        sw.WriteLine(FunzioniStringhe.PadRight(rigo, 562));
                        break;
                    }

                case 2020:
                case 2021:
                    {
                        // The 2020 and 2021 layout is one character wider than the 2017 and 2018
                        // layout. The header fields stay at the same positions.
                        rigo = new string(' ', 563);
                        rigo = FunzioniStringhe.InserimentoValore(rigo, this.AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
                        rigo = FunzioniStringhe.InserimentoValore(rigo, "0", 1, 21);

                        foreach (var d in ListaLiquidazioniIva)
                        {
                            // Same December exclusion as the earlier branch: annual filers, and
                            // quarterly filers without the fourth-quarter flag, get no period slot
                            // for month 12.
                            Boolean Considera = true;
                            if (d.Mese == 12)
                            {
                                if (annuale.PeriodicitaIva == "A") Considera = false;
                                if (annuale.PeriodicitaIva == "T" && !annuale.VersamentoIVTrimestre.GetValueOrDefault()) Considera = false;
                            }
                            Decimal importo = 0;
                            string? codicerigo = null;
                            int numeroriga = 0;
                            String FormatoStringa = "############.00;-############.00";

                            if (Considera)
                            {
                                if (d.Mese < 13)
                                {
                                    numeroriga = d.Mese;
                                    // Same quarter mapping as before: month 12 gives LP04T when
                                    // quarterly.
                                    if (annuale.PeriodicitaIva == "T") numeroriga = numeroriga / 3;
                                    codicerigo = "LP" + numeroriga.ToString("00");
                                    if (annuale.PeriodicitaIva == "T")
                                        codicerigo += "T";
                                    if (!FunzioniNumeriche.IsNullOrZero(d.VP14IvaACredito) ||
                                        !FunzioniNumeriche.IsNullOrZero(d.VP14IvaDaVersare))
                                    {
                                        if (!FunzioniNumeriche.IsNullOrZero(d.VP14IvaACredito))
                                        {
                                            importo = FunzioniNumeriche.ToDecimal(d.VP14IvaACredito);
                                            codicerigo += "C";
                                        }

                                        // The comparison is strict, so a debit exactly equal to
                                        // ImportoMinimoVersamentoIva does not add "D" and its
                                        // amount is not written.
                                        if (!FunzioniNumeriche.IsNullOrZero(d.VP14IvaDaVersare) &&
                                            d.VP14IvaDaVersare > DgContabilita.ImportoMinimoVersamentoIva)
                                        {
                                            importo = FunzioniNumeriche.ToDecimal(d.VP14IvaDaVersare);
                                            codicerigo += "D";
                                        }

                                        // Positions come from this year's entry of the item, so
                                        // only the record width is set in this branch itself.
                                        var rigoliquidazione = ListaVociRedditi.FirstOrDefault(x => x.Codice == codicerigo);
                                        if (rigoliquidazione is { })
                                        {
                                            var esercizio =
                                                rigoliquidazione.ListaEsercizi.FirstOrDefault(x =>
                                                    x.Esercizio == this.Esercizio);
                                            if (esercizio is { })
                                            {
                                                var importostring = FunzioniStringhe.PadLeft(importo.ToString(FormatoStringa),
                                                    rigoliquidazione.NumeroCifre);
                                                importostring = importostring.Replace(",", ".");
                                                rigo = FunzioniStringhe.InserimentoValore(rigo, importostring, 15,
                                                    esercizio.PosizioneRigoImporto);
                                            }
                                        }
                                    }
                                }
                            }

                            // As in the other branches, an LPACC item must exist whenever December
                            // has an advance amount, or First throws.
                            if (d.Mese == 12 && !FunzioniNumeriche.IsNullOrZero(d.VP13AccontoDovuto))
                            {
                                var rigoacconto = this.ListaVociRedditi.First(x => x.Codice == "LPACC");
                                var esercizio =
                                    rigoacconto.ListaEsercizi.FirstOrDefault(x =>
                                        x.Esercizio == this.Esercizio);
                                if (esercizio is { })
                                {
                                    var importostring =
                                        FunzioniStringhe.PadLeft(
                                            FunzioniNumeriche.ToDecimal(d.VP13AccontoDovuto)
                                                .ToString(FormatoStringa), rigoacconto.NumeroCifre);
                                    importostring = importostring.Replace(",", ".");
                                    rigo = FunzioniStringhe.InserimentoValore(rigo, importostring, 15,
                                        esercizio.PosizioneRigoImporto);
                                }
                            }
                        }

                        // One line is written per call. With an empty settlement list, it holds
                        // only the tax code and the "0".
                        sw.WriteLine(FunzioniStringhe.PadRight(rigo, 563));
                        break;
                    }

                case 2022:
                case 2023:
                case 2024:
                    {
                        // The 2022 to 2024 record is 575 characters wide and shares its item
                        // positions through ListaVociRedditi.
                        rigo = new string(' ', 575);
                        rigo = FunzioniStringhe.InserimentoValore(rigo, this.AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
                        rigo = FunzioniStringhe.InserimentoValore(rigo, "0", 1, 21);

                        foreach (var d in ListaLiquidazioniIva)
                        {
                            Boolean Considera = true;
                            if (d.Mese == 12)
                            {
                                if (annuale.PeriodicitaIva == "A") Considera = false;
                                // GetValueOrDefault treats a missing fourth-quarter flag as false,
                                // which drops the December period slot for quarterly filers.
                                if (annuale.PeriodicitaIva == "T" && !annuale.VersamentoIVTrimestre.GetValueOrDefault()) Considera = false;
                            }
                            Decimal importo = 0;
                            string? codicerigo = null;
                            int numeroriga = 0;
                            String FormatoStringa = "############.00;-############.00";

                            if (Considera)
                            {
                                if (d.Mese < 13)
                                {
                                    numeroriga = d.Mese;
                                    // Integer division assumes quarterly months are 3, 6, 9 or 12.
                                    // Any other month would round down, for example month 5 to
                                    // quarter 1.
                                    if (annuale.PeriodicitaIva == "T") numeroriga = numeroriga / 3;
                                    codicerigo = "LP" + numeroriga.ToString("00");
                                    if (annuale.PeriodicitaIva == "T")
                                        codicerigo += "T";
                                    if (!FunzioniNumeriche.IsNullOrZero(d.VP14IvaACredito) ||
                                        !FunzioniNumeriche.IsNullOrZero(d.VP14IvaDaVersare))
                                    {
                                        if (!FunzioniNumeriche.IsNullOrZero(d.VP14IvaACredito))
                                        {
                                            importo = FunzioniNumeriche.ToDecimal(d.VP14IvaACredito);
                                            codicerigo += "C";
                                        }

                                        // When both a credit and a debit over the minimum are
                                        // present, the written amount is the debit, even though
                                        // the code keeps the "C".
                                        if (!FunzioniNumeriche.IsNullOrZero(d.VP14IvaDaVersare) &&
                                            d.VP14IvaDaVersare > DgContabilita.ImportoMinimoVersamentoIva)
                                        {
                                            importo = FunzioniNumeriche.ToDecimal(d.VP14IvaDaVersare);
                                            codicerigo += "D";
                                        }

                                        // If two codes share a position for this year, the later
                                        // settlement in the list overwrites the earlier one.
                                        var rigoliquidazione = this.ListaVociRedditi.FirstOrDefault(x => x.Codice == codicerigo);
                                        if (rigoliquidazione is { })
                                        {
                                            var esercizio =
                                                rigoliquidazione.ListaEsercizi.FirstOrDefault(x =>
                                                    x.Esercizio == this.Esercizio);
                                            if (esercizio is { })
                                            {
                                                var importostring = FunzioniStringhe.PadLeft(importo.ToString(FormatoStringa),
                                                    rigoliquidazione.NumeroCifre);
                                                importostring = importostring.Replace(",", ".");
                                                rigo = FunzioniStringhe.InserimentoValore(rigo, importostring, 15,
                                                    esercizio.PosizioneRigoImporto);
                                            }
                                        }
                                    }
                                }
                            }

                            if (d.Mese == 12 && !FunzioniNumeriche.IsNullOrZero(d.VP13AccontoDovuto))
                            {
                                // The advance lookup does not depend on periodicity, so monthly,
                                // quarterly and annual filers all reach it in December.
                                var rigoacconto = this.ListaVociRedditi.First(x => x.Codice == "LPACC");
                                var esercizio =
                                    rigoacconto.ListaEsercizi.FirstOrDefault(x =>
                                        x.Esercizio == this.Esercizio);
                                if (esercizio is { })
                                {
                                    var importostring =
                                        FunzioniStringhe.PadLeft(
                                            FunzioniNumeriche.ToDecimal(d.VP13AccontoDovuto)
                                                .ToString(FormatoStringa), rigoacconto.NumeroCifre);
                                    importostring = importostring.Replace(",", ".");
                                    rigo = FunzioniStringhe.InserimentoValore(rigo, importostring, 15,
                                        esercizio.PosizioneRigoImporto);
                                }
                            }
                        }

                        // Padding to 575 keeps the line at the layout width even when an insert
                        // ends beyond or short of it.
                        sw.WriteLine(FunzioniStringhe.PadRight(rigo, 575));
                        break;
                    }
            }
        }
    }
}
