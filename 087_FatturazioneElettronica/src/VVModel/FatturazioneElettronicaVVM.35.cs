/*
 * Turns a hotel cash movement into the line-detail section and the footer of an Italian electronic
 * invoice (FatturaPA). CorpoHotel first reshapes movimento.ListaDettaglio in place: it drops blank
 * rows and appends discount, tourist-tax and deposit rows. It then sizes DettaglioLinee to the
 * final row count, fills one schema line per row and writes each line number back onto its source
 * row. PiedeHotel, in one overload per schema class, writes the document total and the Causale
 * texts from the movement, the client's CliforFE data and DatiFe. CorpoHotel reads the header
 * date, so DatiGeneraliDocumento.Data must already be set when it runs, and each call appends its
 * extra rows to the movement again.
 */
#region

using System;
using System.Collections.ObjectModel;
using System.Linq;
using FatturazioneElettronica.ClasseFE123;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using Libreria;
using LibreriaContabilita.DataAccess;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using ArchiviProvider = LibreriaContabilita.DataAccess.ArchiviProvider;
using Effetti = LibreriaMagazzino.Effetti;

#endregion

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        #region CorpoHotel

        /// <summary>
        /// Fills fe.FatturaElettronicaBody[0].DatiBeniServizi from the movement's detail rows,
        /// after adding to movimento.ListaDettaglio the synthetic rows for the discount, the
        /// tourist tax and the deposits, so the caller's movement is changed as a side effect.
        /// </summary>
        private void CorpoHotel(Strutturericettive strutturaricettiva, FatturaElettronicaType fe, Cassa movimento)
        {
            // Sign multiplier for the discount row: a stored Sconto of 20 becomes a row worth -20.
            var akm = -1;
            {
                Obvitix DatiGeneraliHotel;
                // Hotel-wide settings, read here only for the VAT code that the discount row
                // prefers.
                DatiGeneraliHotel = VarieHotel.GetObviTix();

                // Keeps a row only if it has a non-whitespace description, a linked service or a
                // non-zero value; a row with a description of "   ", no service and value 0 is
                // dropped. The list is replaced by a new collection, so the rows added below go
                // into the filtered list.
                movimento.ListaDettaglio =
                    new ObservableCollection<Cassadettaglio>(from x in movimento.ListaDettaglio
                        where (!string.IsNullOrEmpty(x.Descrizione) && !string.IsNullOrEmpty(x.Descrizione.Trim())) ||
                              x.IdServizi.HasValue ||
                              (x.Valore.HasValue && x.Valore != 0)
                        select x);


                var numerorighe = movimento.ListaDettaglio.Count();

                #region Sconto

                // A null or zero Sconto adds no row. Otherwise a Tipo "E" row is added, which the
                // output switch writes without scaling by guests or quantity.
                if (!FunzioniNumeriche.IsNullOrZero(movimento.Sconto))
                {
                    numerorighe++;
                    // The discount takes the hotel-services VAT code when the movement's VAT
                    // summary contains it, otherwise the code of the first entry in
                    // movimento.ListaIva.
                    var sconto = new Cassadettaglio()
                    {
                        Tipo = "E",
                        Descrizione = "Sconto",
                        Quantita = 1.00m,
                        ValoreUnitario = movimento.Sconto * akm,
                        Valore = movimento.Sconto * akm,
                        CodiceIva = ((from x in movimento.ListaIva
                            where x.CodiceIva == DatiGeneraliHotel.CodiceIvaServiziAlberghieri
                            select x).FirstOrDefault()) != null
                            ? DatiGeneraliHotel.CodiceIvaServiziAlberghieri
                            : (from x in movimento.ListaIva select x).FirstOrDefault().CodiceIva
                    };
                    movimento.ListaDettaglio.Add(sconto);
                }

                #endregion

                #region Tassa di soggiorno

                // Tourist tax rows leave Tipo unset, so they go through the default branch below,
                // using the structure's own VAT code for the tax.
                if (!FunzioniNumeriche.IsNullOrZero(movimento.TassaSoggiorno))
                {
                    numerorighe++;
                    var tassasoggiorno = new Cassadettaglio()
                    {
                        Descrizione = "Tassa di soggiorno",
                        Quantita = 1.00m,
                        ValoreUnitario = movimento.TassaSoggiorno,
                        Valore = movimento.TassaSoggiorno,
                        CodiceIva = strutturaricettiva.CodiceIvaTassaSoggiorno
                    };
                    movimento.ListaDettaglio.Add(tassasoggiorno);
                }

                #endregion

                #region Acconti

                // Only deposits settled by an invoice ("FT") or a fiscal receipt ("RF") become
                // deduction rows; any other deposit document type is ignored here.
                foreach (var acconto in from x in movimento.ListaAcconti
                    where x.CassaAcconto.TipoDocumento == "FT" ||
                          x.CassaAcconto.TipoDocumento == "RF"
                    select x)
                {
                    // On a credit note ("NC") only deposits with a negative amount are deducted;
                    // on every other document type all qualifying deposits are.
                    if (movimento.TipoDocumento != "NC" ||
                        movimento.TipoDocumento == "NC" && acconto.Importo < 0)
                    {
                        int ivaacconto = acconto.CassaAcconto.ListaIva.Count();
                        // With exactly one VAT rate on the deposit document, the whole deposit
                        // becomes a single row under that rate; with more rates it is split per
                        // rate in the else branch.
                        if (ivaacconto == 1) // se non ho più iva posso fare una riga sola
                        {
                            numerorighe++;
                            var importo = acconto.Importo;
                            // The stored sign is dropped so the row can be made negative uniformly
                            // below; -50 and 50 both give a row of -50.
                            if (importo < 0)
                                importo *= -1.00m;

                            var dett = new Cassadettaglio();
                            {
                                dett.Descrizione = "Rif. acconto ";
                                if (acconto.CassaAcconto.TipoDocumento == "FT")
                                {
                                    dett.Descrizione += "fattura ";
                                    dett.Descrizione += "nr. " + acconto.CassaAcconto.NumeroDocumento +
                                                        " del " + acconto.CassaAcconto.DataDocumento.ToShortDateString();
                                }
                                else
                                {
                                    dett.Descrizione += "ric.fisc. ";
                                    // Receipts whose fiscal number has a dash as fifth character
                                    // are cited by that fiscal number, the others by document
                                    // number; Substring(4, 1) needs at least five characters in
                                    // NumeroFiscale.
                                    if (acconto.CassaAcconto.NumeroFiscale.Substring(4, 1) == "-")
                                    {
                                        dett.Descrizione += "nr. " + acconto.CassaAcconto.NumeroFiscale +
                                                            " del " +
                                                            acconto.CassaAcconto.DataDocumento.ToShortDateString();
                                    }
                                    else
                                    {
                                        dett.Descrizione += "nr. " + acconto.CassaAcconto.NumeroDocumento + " del " +
                                                            acconto.CassaAcconto.DataDocumento.ToShortDateString();
                                    }
                                }

                                dett.Quantita = 1.00m;
                                // The deposit always enters as a negative line, whatever bridator
                                // stored sign, so it reduces the total.
                                dett.ValoreUnitario = importo * -1;
                                dett.Valore = ImpostaValore(dett.ValoreUnitario);
                                // Safe to index 0 here because this branch runs only when the
                                // deposit has exactly one VAT entry.
                                dett.CodiceIva = acconto.CassaAcconto.ListaIva[0].CodiceIva;
                            };
                            movimento.ListaDettaglio.Add(dett);
                        }
                        else
                        {
                            decimal importotemp = acconto.Importo;
                            if (importotemp < 0)
                                importotemp *= -1;
                            // Splits the deposit across its VAT entries in order, each row taking
                            // at most that rate's remaining capacity. Example: deposit 150,
                            // capacities 100 and 80 give rows of -100 and -50, and the loop stops
                            // when nothing is left.
                            for (int jk = 0; importotemp > 0; jk++)
                            {
                                numerorighe++;
                                decimal imports = importotemp;
                                decimal saldo = acconto.CassaAcconto.ListaIva[jk].Imponibile +
                                                FunzioniNumeriche.ToDecimal(acconto.CassaAcconto.ListaIva[jk].Imposta);
                                CassaHotelProvider prow = new CassaHotelProvider();
                                // The saldo computed just above from Imponibile plus Imposta is
                                // replaced by the capacity the provider returns for this deposit,
                                // VAT code, deposit link and current movement.
                                saldo = prow.GetCapienzaAcconto(acconto.CassaAcconto.Id,
                                    acconto.CassaAcconto.ListaIva[jk].CodiceIva, acconto.Id, movimento.Id);

                                // Caps this row at the capacity, leaving the rest for the next VAT
                                // entry.
                                if (imports > saldo)
                                    imports = saldo;

                                importotemp -= imports;
                                var dett = new Cassadettaglio();
                                {
                                    dett.Descrizione = "Rif. acconto ";
                                    if (acconto.CassaAcconto.TipoDocumento == "FT")
                                    {
                                        dett.Descrizione += "fattura ";
                                        dett.Descrizione += "nr. " + acconto.CassaAcconto.NumeroDocumento +
                                                            " del " +
                                                            acconto.CassaAcconto.DataDocumento.ToShortDateString();
                                    }
                                    else
                                    {
                                        dett.Descrizione += "ric.fisc. ";
                                        if (acconto.CassaAcconto.NumeroFiscale.Substring(4, 1) == "-")
                                        {
                                            dett.Descrizione += "nr. " + acconto.CassaAcconto.NumeroFiscale +
                                                                " del " +
                                                                acconto.CassaAcconto.DataDocumento.ToShortDateString();
                                        }
                                        else
                                        {
                                            dett.Descrizione += "nr. " + acconto.CassaAcconto.NumeroDocumento +
                                                                " del " +
                                                                acconto.CassaAcconto.DataDocumento.ToShortDateString();
                                        }
                                    }

                                    dett.Quantita = 1.00m;
                                    // Here the unit value goes through ImpostaValore and the total
                                    // copies it, the reverse of the single-rate branch; both give
                                    // a negative row with quantity 1.
                                    dett.ValoreUnitario =
                                        ImpostaValore((imports * -1));
                                    dett.Valore = dett.ValoreUnitario;
                                    dett.CodiceIva = acconto.CassaAcconto.ListaIva[jk].CodiceIva;
                                };
                                movimento.ListaDettaglio.Add(dett);
                            }
                        }
                    }
                }

                #endregion

                // Every detail row, whatever bridator Tipo, reserves exactly one slot in the line
                // array. Both switch paths count it once.
                var numrigamod = 0;
                // Runs after all rows have been added, so the array below has one slot per row
                // including discount, tax and deposit rows.
                foreach (var rigamod in movimento.ListaDettaglio)
                {
                    switch (rigamod.Tipo)
                    {
                        case "R":
                            break;
                        default:
                            numrigamod++;
                            continue;
                    }

                    numrigamod++;
                }

                // Replaces any DatiBeniServizi already on the body, so the lines are always
                // rebuilt from scratch.
                fe.FatturaElettronicaBody[0].DatiBeniServizi = new DatiBeniServiziType();
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee = new DettaglioLineeType[numrigamod];

                // Advances only when a line is written, so it is both the next free array index
                // and the basis of the next line number.
                int contatore = 0;

                foreach (var dett in movimento.ListaDettaglio)
                {
                    // Line numbers are 1-based and consecutive among written lines; a skipped "A"
                    // row does not leave a gap.
                    int numerorigadett = (contatore + 1);
                    var quantita = 1.00m;
                    if (!FunzioniNumeriche.IsNullOrZero(dett.Quantita))
                    {
                        quantita = dett.Quantita.Value;
                    }

                    // When Valore does not match quantity times unit price, the quantity is scaled
                    // by the guest count. Example: quantity 2, unit 50, Valore 300, 3 guests: 2 ×
                    // 50 = 100 ≠ 300, so the quantity becomes 6 and 6 × 50 matches.
                    if (!FunzioniNumeriche.IsNullOrZero(dett.NumeroOspiti) &&
                        dett.Valore != (quantita * FunzioniNumeriche.ToDecimal(dett.ValoreUnitario)))
                        quantita *= (decimal)dett.NumeroOspiti.Value;

                    var importo = FunzioniNumeriche.ToDecimal(dett.ValoreUnitario);
                    // Quantity is always sent as non-negative. A negative quantity moves bridator sign
                    // onto the price, so the line total keeps bridator sign.
                    if (quantita < 0)
                    {
                        quantita *= -1;
                        importo *= -1;
                    }

                    // The unit price is scraped from gross to net only when the VAT code resolves
                    // and is not marked AgenziaViaggi; otherwise the stored value is sent as is.
                    LibreriaContabilita.Model.Codiciiva codiva = ArchiviProvider.GetCodiciIva(dett.CodiceIva);
                    if (codiva != null)
                    {
                        // Divides by (1 + rate/100) and rounds to five decimals. Example: 100 at
                        // 22% gives 100 / 1.22 = 81.967213…, × 100000 = 8196721.3 → 8196721 →
                        // 81.96721.
                        decimal percDivisore = FunzioniNumeriche.ToDecimal(codiva.Aliquota) / 100 + 1.00m;
                        if (String.IsNullOrEmpty(codiva.AgenziaViaggi))
                            importo = FunzioniNumeriche.Arrotonda(
                                          FunzioniNumeriche.ToDecimal(importo) / percDivisore * 100000, 0) / 100000;
                    }

                    // A zero price with no gift amount is sent with zero quantity as well.
                    if (importo == 0.00m && FunzioniNumeriche.IsNullOrZero(dett.ImportoOmaggio))
                        quantita = 0.00m;



                    switch (dett.Tipo)
                    {
                        // "A" rows produce no line and do not advance contatore, so their slot in
                        // the array is not filled.
                        case "A":
                            break;
                        case "R":
                            // "R" rows are text-only lines: quantity, price, total and rate are
                            // all zero, with a non-taxable Natura.
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore] =
                                new DettaglioLineeType();
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].NumeroLinea =
                                numerorigadett.ToString();

                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].Descrizione =
                                ctrDescrizione(dett.Descrizione);
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].Quantita =
                                0.00m;
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].QuantitaSpecified
                                = true;
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore]
                                .PrezzoUnitario = 0.00m;
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].PrezzoTotale =
                                0.00m;
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].AliquotaIVA =
                                0.00m;
                            // Invoices dated before 1 October 2020 use the generic N2 nature; from
                            // that date the N2.2 subcode is written instead.
                            if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data <
                                new DateTime(2020, 10, 1))
                            {
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].Natura =
                                    NaturaType.N2;

                            }
                            else
                            {
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].Natura =
                                    NaturaType.N22;
                            }

                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].NaturaSpecified =
                                true;
                            // Writes the assigned line number back onto the source row, so the
                            // movement keeps the link to the invoice line.
                            dett.NumeroLinea = numerorigadett;

                            AltriDatiMagazzino(
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore],
                                movimento.DataDocumento, null, null);
                            contatore++;
                            break;
                        // "E" rows, such as the discount, are written with unit price and total
                        // both equal to the net amount, whatever their quantity.
                        case "E":
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore] =
                                new DettaglioLineeType();
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].NumeroLinea =
                                numerorigadett.ToString();

                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].Descrizione =
                                ctrDescrizione(dett.Descrizione);
                            // Quantity here comes straight from the row, defaulting to 1, not from
                            // the guest-adjusted and sign-normalised value computed above.
                            if (FunzioniNumeriche.IsNullOrZero(dett.Quantita))
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].Quantita =
                                    1.00m;
                            else
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].Quantita =
                                    dett.Quantita.Value;
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].QuantitaSpecified
                                = true;
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore]
                                .PrezzoUnitario = ImpostaValore(importo);
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].PrezzoTotale =
                                ImpostaValore(importo);
                            CodiceIvaRigo(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore],
                                dett.CodiceIva);
                            dett.NumeroLinea = numerorigadett;

                            AltriDatiMagazzino(
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore],
                                movimento.DataDocumento, null, null);
                            contatore++;
                            break;

                        default:
                            // For a gift row the price is replaced by the gift amount made net
                            // with the row's VAT rate, using the same five-decimal rounding as
                            // above.
                            if (!FunzioniNumeriche.IsNullOrZero(dett.ImportoOmaggio))
                            {
                                importo = dett.ImportoOmaggio.Value;

                                decimal percDivisore = FunzioniNumeriche.ToDecimal(codiva.Aliquota) / 100 + 1.00m;
                                importo = FunzioniNumeriche.Arrotonda(
                                              FunzioniNumeriche.ToDecimal(importo) / percDivisore * 100000, 0) /
                                          100000;
                            }

                            dett.NumeroLinea = numerorigadett;
                            // Default branch covers rows with any other Tipo or none, such as
                            // normal services and the tourist tax and deposit rows.
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore] =
                                new DettaglioLineeType();
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].NumeroLinea =
                                numerorigadett.ToString();
                            // A row without bridator own description falls back to the linked service's
                            // description, so such rows must have Servizio loaded.
                            if (String.IsNullOrEmpty(dett.Descrizione))
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].Descrizione =
                                    ctrDescrizione(dett.Servizio.Descrizione);
                            else
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].Descrizione =
                                    ctrDescrizione(dett.Descrizione);
                            // Uses the guest-adjusted, non-negative quantity, so a total like 6 ×
                            // 50 = 300 matches the row's Valore.
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].Quantita =
                                ImpostaValore(quantita);
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].QuantitaSpecified
                                = true;
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore]
                                .PrezzoUnitario = ImpostaValore(importo);
                            // Total is quantity times net unit price, rounded by ImpostaValore;
                            // with quantity 2 and net price 81.96721 it is
                            // ImpostaValore(163.93442).
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].PrezzoTotale =
                                ImpostaValore(quantita * importo);
                            // A row without a VAT code gets a zero rate and no Natura unless its
                            // price is also zero.
                            if (!string.IsNullOrEmpty(dett.CodiceIva))
                                CodiceIvaRigo(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore],
                                    dett.CodiceIva);
                            else
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].AliquotaIVA
                                    =
                                    0.00m;
                            // A zero net price forces a zero rate and the non-taxable Natura,
                            // overriding what CodiceIvaRigo wrote.
                            if (importo == 0)
                            {
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].AliquotaIVA =
                                    0.00m;
                                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data <
                                    new DateTime(2020, 10, 1))
                                {
                                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].Natura =
                                        NaturaType.N2;
                                }
                                else
                                {
                                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].Natura =
                                        NaturaType.N22;
                                }
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore].NaturaSpecified =
                                    true;
                            }

                            // Gift rows carry an extra management-data entry with type "AswTRiga"
                            // marking the line as a gift without recharge.
                            if (!FunzioniNumeriche.IsNullOrZero(dett.ImportoOmaggio))
                            {
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore]
                                    .AltriDatiGestionali = new AltriDatiGestionaliType[1];
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore]
                                    .AltriDatiGestionali[0] = new AltriDatiGestionaliType();
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore]
                                    .AltriDatiGestionali[0].TipoDato = "AswTRiga";
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore]
                                    .AltriDatiGestionali[0].RiferimentoTesto = "Omaggio senza rivalsa #OS#";
                            }

                            // Each written line also passes through AltriDatiMagazzino with the
                            // document date.
                            AltriDatiMagazzino(
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[contatore],
                                movimento.DataDocumento, null, null);
                            contatore++;
                            break;
                    }

                }
            }
        }



        #endregion

        #region PiedeHotel

        /// <summary>
        /// Writes the footer fields for a ClasseFE122 invoice: the document total and the Causale
        /// lines. The overload below does the same for the other schema class, so a change here
        /// must be mirrored there.
        /// </summary>
        private void PiedeHotel(ClasseFE122.FatturaElettronicaType fe, Cassa movimento)
        {
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento =
                ImpostaValore(movimento.TotaleDocumento);
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumentoSpecified = true;

            // The Causale array gets a second element only when the client has bridator own causale
            // text. That element is always written with a leading " - ".
            int numricausale = 1;
            if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.FECausale)) numricausale = 2;
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale = new string[numricausale];

            // Only "FT" gets the invoice wording; every other document type, not just "NC", is
            // labelled as a credit note.
            if (movimento.TipoDocumento == "FT")
            {
                // A referent account replaces the generic "FATTURA" text with bridator company name,
                // except under licence "463".
                if (movimento.IdAnagraficaReferente.HasValue && InfoGlobali.LicenzaUso != "463")
                {
                    // Under the referent-account case the first Causale line names the referent's
                    // company instead of the generic "FATTURA".
                    DatiAnagrafici saccesorancio = provider.GetAnagrafica(movimento.IdAnagraficaReferente.Value);
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] = "Ref. conto: " +
                        saccesorancio.RagionprineVane;
                }
                else
                {
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] = "FATTURA";
                }

                // Under licence "160", when the movement has at least one pending entry in
                // ListaSospesi, the company IBAN is appended to the first Causale line.
                if (InfoGlobali.LicenzaUso == "160" &&
                    (from x in movimento.ListaSospesi select x).FirstOrDefault() != null)
                {
                    string codiceiban = Effetti.LeggiIbanAzienda(AziendaCorrente.IdAnagrafica);
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] +=
                        " - Coordinate bancarie per il pagamento: " + codiceiban;
                }
            }
            else
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] = "NOTA DI CREDITO";
            }

            // A document description from DatiFe replaces the whole first Causale line, discarding
            // the referent name and IBAN text set above.
            if (!string.IsNullOrEmpty(DatiFe.DescrizioneDocumento))
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] =
                    ctrDescrizione(DatiFe.DescrizioneDocumento);
            // Fills the second slot allocated above; the array length and this write use the same
            // test, so the slot always exists when written.
            if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.FECausale))
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[1] =
                    " - " + ctrDescrizione(CliforFE.DatiAnagrafici.FECausale);
        }

        /// <summary>
        /// Same footer logic for the ClasseFE123 invoice type used by CorpoHotel: total, referent
        /// or generic text, optional IBAN, then the DatiFe override and the client's causale in the
        /// second slot.
        /// </summary>
        private void PiedeHotel(FatturaElettronicaType fe123, Cassa movimento)
        {
            fe123.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento =
                ImpostaValore(movimento.TotaleDocumento);
            fe123.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumentoSpecified = true;

            int numricausale = 1;
            if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.FECausale)) numricausale = 2;
            fe123.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale = new string[numricausale];

            if (movimento.TipoDocumento == "FT")
            {
                // A referent on the movement replaces the "FATTURA" text with "Ref. conto: " and
                // the referent's company name, except under licence "463".
                if (movimento.IdAnagraficaReferente.HasValue && InfoGlobali.LicenzaUso != "463")
                {
                    DatiAnagrafici saccesorancio = provider.GetAnagrafica(movimento.IdAnagraficaReferente.Value);
                    fe123.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] = "Ref. conto: " +
                        saccesorancio.RagionprineVane;
                }
                else
                {
                    fe123.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] = "FATTURA";
                }

                // IBAN text is added only under licence "160" and only when ListaSospesi is
                // non-empty.
                if (InfoGlobali.LicenzaUso == "160" &&
                    (from x in movimento.ListaSospesi select x).FirstOrDefault() != null)
                {
                    string codiceiban = Effetti.LeggiIbanAzienda(AziendaCorrente.IdAnagrafica);
                    fe123.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] +=
                        " - Coordinate bancarie per il pagamento: " + codiceiban;
                }
            }
            else
            {
                // Any document type other than "FT" gets the credit-note text.
                fe123.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] = "NOTA DI CREDITO";
            }

            // Overrides the whole first line, so the IBAN appended above is lost when a document
            // description is set.
            if (!string.IsNullOrEmpty(DatiFe.DescrizioneDocumento))
                fe123.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] =
                    ctrDescrizione(DatiFe.DescrizioneDocumento);
            // Second Causale element, present only when the client has a causale, always written
            // with a leading " - ".
            if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.FECausale))
                fe123.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[1] =
                    " - " + ctrDescrizione(CliforFE.DatiAnagrafici.FECausale);
        }

        #endregion PiedeHotel
    }
}
