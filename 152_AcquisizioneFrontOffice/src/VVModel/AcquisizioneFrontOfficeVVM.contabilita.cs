/*
 * Builds the fixed-width text segments of an accounting export record for one document. The
 * header, IVA, account, receipt and closing segments are each returned by their own method. There
 * are two sources of data: the cash export lists (CassaEsportaIva and CassaEsportaConti) and a
 * Primanota entry, with one IVA and one account overload for each. All methods read shared state
 * from ModelloCorrente, DocumentoCorrente and RaccordoCorrente, which must be set before any of
 * them runs. Amounts are written as zero-padded cents. The IVA and account summaries always fill 8
 * slots and the detail rows fill 80, so absent data becomes zero filler and fields keep their
 * positions.
 */
using AcquisizioneFrontOffice.Model;
using Libreria;
using LibreriaContabilita.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using static Libreria.FunzioniNumeriche;
using static Libreria.FunzioniStringhe;

namespace AcquisizioneFrontOffice.VVModel
{
    public partial class AcquisizioneFrontOfficeVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Returns the header segment: causale, description, two dates, document number, sezionale
        /// and a run of zero-filled fields. It reads the IVA register from ModelloCorrente and the
        /// causale and sezionale from DocumentoCorrente.
        /// </summary>
        private string EsportaContabilitaTeamSystemDocumento(Primanota pn)
        {
            string primarecord = string.Empty;

#pragma warning disable S3358 // Ternary operators should not be nested
            // When the model has no IVA register, causale and description are replaced by blanks
            // of the same widths (3 and 15), so the later fields keep their offsets.
            primarecord += (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA)) ? PadRight(DocumentoCorrente.CausaleContabile, 3) : PadRight("", 3);
            primarecord += (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA)) ? PadRight(DocumentoCorrente.TSDescrizioneCausale, 15) : PadRight("", 15);
#pragma warning restore S3358 // Ternary operators should not be nested
            primarecord += PadLeft("", 18);
            primarecord += PadLeft("", 34);
            primarecord += PadLeft("", 34);

            // The registration date is written as DDMMYYYY. For example, day 5 and month 3 give
            // "05" and "03", followed by the four-digit year.
            primarecord += pn.DataRegistrazione.Day.ToString("00") + pn.DataRegistrazione.Month.ToString("00") + pn.DataRegistrazione.Year.ToString("0000");
            // A document date that IsNullOrZero reports as absent becomes eight zeros, the same
            // width as a real date.
            primarecord += (!pn.DataDocumento.IsNullOrZero()) ? pn.DataDocumento.Value.Day.ToString("00") + pn.DataDocumento.Value.Month.ToString("00") + pn.DataDocumento.Value.Year.ToString("0000") : "00000000";
            primarecord += "00000000";

            primarecord += PadRight(pn.NumeroDocumento, 5);
            // TSSezionaleIVA must have a value, because .Value on an empty nullable throws
            // InvalidOperationException. It is written with two digits, so 3 becomes "03".
            primarecord += DocumentoCorrente.TSSezionaleIVA.Value.ToString("00");
            // These zero runs are fields left empty in this export. Their count and widths must
            // stay as they are, or every later field shifts.
            primarecord += "000000";
            primarecord += "0000";
            primarecord += "000";
            primarecord += "0000000000000";
            primarecord += "00000000";
            primarecord += "0000000000000000";
            primarecord += "0000000000000000";
            primarecord += "000000";

            return primarecord;
        }

        /// <summary>
        /// Writes one 31-character group per IVA line from the cash export list: taxable amount,
        /// rate, two zero fields and tax. It then pads to eight groups and appends the document
        /// total.
        /// </summary>
        private string EsportaContabilitaTeamSystemIva(ObservableCollection<CassaEsportaIva> listaiva, decimal totaledocumento)
        {
            string ivarecords = string.Empty;

            int counter = 0;
            foreach (CassaEsportaIva itemi in listaiva)
            {
                counter++;
                // First throws when no "V" movement in RaccordoCorrente has this IVA code, so
                // every code in the list must be mapped there. The rate comes from that movement,
                // not from the list item.
                Raccordihotelmovimenti rm = RaccordoCorrente.ListaMovimenti.First(x => x.Tipo == "V" && x.CodiceIva == itemi.CodiceIva);

                // The taxable amount is written in cents with 12 digits. For example, 123.45
                // becomes 12345, written as "000000012345".
                ivarecords += (itemi.Imponibile * 100).ToString("000000000000");
                // The rate takes three digits, so 22 becomes "022".
                ivarecords += rm.AliquotaIva.Value.ToString("000");
                ivarecords += "000";
                ivarecords += "00";
                // The int cast truncates fractional cents. For example, a tax of 4.999 gives
                // 499.9, which becomes 499.
                ivarecords += ((int)(ToDecimal(itemi.Imposta) * 100)).ToString("00000000000");
            }

            // Pads the block to eight slots. When there are already eight or more lines, no
            // padding is added, and the record grows past bridator fixed width.
            for (int i = counter; i < 8; i++)
            {
                ivarecords += "000000000000";
                ivarecords += "000";
                ivarecords += "000";
                ivarecords += "00";
                ivarecords += "00000000000";
            }

            // The document total closes the block as 12-digit cents, written after the eight IVA
            // groups.
            ivarecords += ((int)(totaledocumento * 100)).ToString("000000000000");

            return ivarecords;
        }

        /// <summary>
        /// Produces the same IVA block layout as the cash-list overload, but reads the lines from
        /// the Primanota's ListaIva and the total from TotaleRegistrazione. Each IVA code must have
        /// a "V" movement, or First throws.
        /// </summary>
        private string EsportaContabilitaTeamSystemIva(Primanota pn)
        {
            int mult = 100;

            string ivarecords = string.Empty;

            int counter = 0;
            foreach (Primanotaiva itemi in pn.ListaIva)
            {
                counter++;
                Raccordihotelmovimenti rm = RaccordoCorrente.ListaMovimenti.First(x => x.Tipo == "V" && x.CodiceIva == itemi.CodiceIva);

                ivarecords += ((int)(ToDecimal(itemi.Imponibile) * 100)).ToString("000000000000");
                ivarecords += rm.AliquotaIva.Value.ToString("000");
                ivarecords += "000";
                ivarecords += "00";
                ivarecords += ((int)(ToDecimal(itemi.Imposta) * 100)).ToString("00000000000");
            }

            for (int i = counter; i < 8; i++)
            {
                ivarecords += "000000000000";
                ivarecords += "000";
                ivarecords += "000";
                ivarecords += "00";
                ivarecords += "00000000000";
            }

            ivarecords += ((int)(pn.TotaleRegistrazione * mult)).ToString("000000000000");

            return ivarecords;
        }

        /// <summary>
        /// Builds the summary account slots from the cash export list. Each slot is a 7-digit
        /// account code plus a signed 12-character amount, padded to eight slots. Receipt lines are
        /// excluded here because the receipts method writes them.
        /// </summary>
        private string EsportaContabilitaTeamSystemConti(ObservableCollection<CassaEsportaConti> listaconti)
        {
            int mult = 100;
            int flag = -100;

            int counter = 0;
            string contirecord = string.Empty;

            // Only Tipo "G" entries whose TipoConto is not "I" produce slots. Other entries are
            // ignored.
            foreach (CassaEsportaConti conto in listaconti.Where(x => x.TipoConto != "I")) // INCASSI
            {
                if (conto.Tipo == "G")
                {
                    // A line with both Avere and Dare nonzero writes two slots, one of each sign.
                    // Both slots use Imponibile as the amount, not the Avere or Dare value.
                    if (conto.CodiceConto != 0 && !conto.Avere.IsNullOrZero())
                    {
                        counter++;
                        contirecord += conto.CodiceConto.ToString("0000000");
                        // The three-section format gives positive, negative and zero forms, each
                        // 12 characters wide. For example, Imponibile 12.34 becomes "000000001234"
                        // on the Avere side and "-00000001234" on the Dare side, where flag is
                        // -100.
                        contirecord += ((int)(conto.Imponibile * mult)).ToString("000000000000;-00000000000;000000000000");
                    }
                    if (conto.CodiceConto != 0 && !conto.Dare.IsNullOrZero())
                    {
                        counter++;
                        contirecord += conto.CodiceConto.ToString("0000000");
                        contirecord += ((int)(conto.Imponibile * flag)).ToString("000000000000;-00000000000;000000000000");
                    }
                }
            }

            // Fills the remaining slots up to eight with zero code and zero amount. When the
            // counter is already eight or more, nothing is added.
            for (int i = counter; i < 8; i++)
            {
                contirecord += "0000000";
                contirecord += "000000000000";
            }

            return contirecord;
        }

        /// <summary>
        /// Builds the account part from a Primanota, in one of two layouts. With an IVA register,
        /// mapped general accounts fill the eight signed summary slots, and blank causale fields
        /// and 80 empty detail rows follow. Without one, the summary slots are zero and each
        /// account line becomes a detail row carrying a D or A flag.
        /// </summary>
        private string EsportaContabilitaTeamSystemConti(Primanota pn)
        {
            int mult = 100;

            int nr = 0;
            string contirecord = string.Empty;

            // The IVA-register layout is written when ModelloCorrente.RegistroIVA is non-empty.
            // Otherwise the layout in the else branch is used.
            if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA))
            {
                // By default Dare amounts are written negative and Avere amounts positive.
                int positivo = -1;
                int negativo = 1;
                // The signs are swapped for customer or general counterparts when AggiornamentoIva
                // is "-", and for supplier-type counterparts ("F" or "S") when it is "+". In those
                // cases a Dare of 50.00 is written as "000000005000" instead of "-00000005000".
                if ((pn.TipoContropartita == "C" || pn.TipoContropartita == "G") && ModelloCorrente.AggiornamentoIva == "-")
                {
                    positivo = 1;
                    negativo = -1;
                }
                if ((pn.TipoContropartita == "F" || pn.TipoContropartita == "S") && ModelloCorrente.AggiornamentoIva == "+")
                {
                    positivo = 1;
                    negativo = -1;
                }

                foreach (Primanotaconti itemc in pn.ListaConti)
                {
                    if (itemc.TipoConto == "G")
                    {
                        // A general account line is written only when a "C" movement maps its
                        // sub-account. Unmapped lines are skipped and not counted.
                        Raccordihotelmovimenti rm = RaccordoCorrente.ListaMovimenti.FirstOrDefault(x => x.Tipo == "C" && x.IdSottoconto == itemc.IdSchedaSchedaContabile);
                        if (rm != null)
                        {
                            // Dare is used when nonzero. Otherwise the line's Avere is written,
                            // even if Avere is also zero.
                            if (!itemc.ImportoDare.IsNullOrZero())
                            {
                                nr++;
                                contirecord += ToDecimal(rm.CodiceSottoconto).ToString("0000000");
                                contirecord += ((int)((itemc.ImportoDare * mult) * positivo)).ToString("000000000000;-00000000000;000000000000");
                            }
                            else
                            {
                                nr++;
                                contirecord += ToDecimal(rm.CodiceSottoconto).ToString("0000000");
                                contirecord += ((int)((itemc.ImportoAvere * mult) * negativo)).ToString("000000000000;-00000000000;000000000000");
                            }
                        }
                    }
                }
                // Pads the summary to eight slots. The causale fields and 80 zero detail rows that
                // follow keep the segment the same size as in the else branch.
                for (int i = nr; i < 8; i++)
                {
                    contirecord += "0000000";
                    contirecord += "000000000000";
                }
                contirecord += "000";
                contirecord += PadLeft("", 15);
                contirecord += PadLeft("", 34);
                contirecord += PadLeft("", 34);
                // Each empty detail row holds a 7-digit code, a one-character D/A flag, a 12-digit
                // amount, an empty padded segment of width 18 and three zero fields.
                for (int i = 0; i < 80; i++)
                {
                    contirecord += "0000000";
                    contirecord += " ";
                    contirecord += "000000000000";
                    contirecord += PadLeft("", 18);
                    contirecord += "000000";
                    contirecord += "0000";
                    contirecord += "0000000000000000";
                }
            }
            else
            {
                // With no IVA register, the summary slots are all zero. The causale and
                // description are written here instead of in the header.
                for (int i = 0; i < 8; i++)
                {
                    contirecord += "0000000";
                    contirecord += "000000000000";
                }
                contirecord += PadRight(DocumentoCorrente.CausaleContabile, 3);
                contirecord += PadRight(DocumentoCorrente.TSDescrizioneCausale, 15);
                contirecord += PadLeft("", 34);
                contirecord += PadLeft("", 34);

                foreach (Primanotaconti itemc in pn.ListaConti)
                {
                    switch (itemc.TipoConto)
                    {
                        // Customer lines get the fixed code 9999999, and supplier-type lines ("F"
                        // or "S") get 9999998. General lines get the 7-digit code of their mapped
                        // sub-account.
                        case "C":
                            nr++;
                            contirecord += "9999999";
                            break;
                        case "F":
                        case "S":
                            nr++;
                            contirecord += "9999998";
                            break;
                        // An unmapped "G" line, or a line of any other type, still writes bridator D/A
                        // amount and padding without an account code and without counting toward
                        // nr. The row is then shorter than a full row, and the padding loop adds
                        // one row too many.
                        case "G":
                            Raccordihotelmovimenti rm = RaccordoCorrente.ListaMovimenti.FirstOrDefault(x => x.Tipo == "C" && x.IdSottoconto == itemc.IdSchedaSchedaContabile);
                            if (rm != null)
                            {
                                nr++;
                                contirecord += ToDecimal(rm.CodiceSottoconto).ToString("0000000");
                            }
                            break;
                    }

                    // The row is marked "D" with the Dare amount when Dare is nonzero, and "A"
                    // with the Avere amount otherwise. Amounts here are unsigned cents, because
                    // the flag carries the side.
                    if (!itemc.ImportoDare.IsNullOrZero())
                    {
                        contirecord += "D";
                        contirecord += ((int)(itemc.ImportoDare * mult)).ToString("000000000000");
                    }
                    else
                    {
                        contirecord += "A";
                        contirecord += ((int)(itemc.ImportoAvere * mult)).ToString("000000000000");
                    }
                    contirecord += PadLeft("", 18);
                    contirecord += "000000";
                    contirecord += "0000";
                    contirecord += "0000000000000000";
                }

                // Pads the detail area up to 80 rows, counting from nr.
                for (int i = nr; i < 80; i++)
                {
                    contirecord += "0000000";
                    contirecord += " ";
                    contirecord += "000000000000";
                    contirecord += PadLeft("", 18);
                    contirecord += "000000";
                    contirecord += "0000";
                    contirecord += "0000000000000000";
                }
            }

            return contirecord;
        }

        /// <summary>
        /// Builds the receipt part: causale and description, two empty fields and 80 detail rows. A
        /// customer line becomes a "C" row for its Dare amount, and each general receipt account
        /// becomes a "D" row for its Avere amount.
        /// </summary>
        private string EsportaContabilitaTeamSystemIncassi(ObservableCollection<CassaEsportaConti> listaconti, string tipodocumento)
        {
            int mult = 100;

            string incassirecord = string.Empty;

            int counter = 0;
            // The receipt causale is written only for a non-"NC" document whose list has at least
            // one customer entry and at least one receipt account. Otherwise "000" and a blank
            // description are written.
            if (tipodocumento == "NC" || listaconti.Count() == 0 || listaconti.Where(x => x.Tipo == "C").Count() == 0 || listaconti.Where(x => x.TipoConto == "I").Count() == 0)
            {
                incassirecord += "000";
                incassirecord += PadLeft("", 15);
            }
            else
            {
                // TSCausaleIncasso must have a value when this branch runs.
                incassirecord += RaccordoCorrente.TSCausaleIncasso.Value.ToString("000");
                incassirecord += PadLeft(RaccordoCorrente.TSDescrizioneIncasso, 15);
            }
            incassirecord += PadLeft("", 34);
            incassirecord += PadLeft("", 34);
            // The rows are written under almost the same test as the causale, except that an "RF"
            // document without customer entries still gets its receipt rows. In that case the
            // causale is blank but rows are present.
            if (tipodocumento == "NC" || listaconti.Count() == 0 || (listaconti.Where(x => x.Tipo == "C").Count() == 0 && tipodocumento != "RF") || listaconti.Where(x => x.TipoConto == "I").Count() == 0)
            {
            }
            else
            {
                foreach (CassaEsportaConti conto in listaconti)
                {
                    switch (conto.Tipo)
                    {
                        // A customer row uses the fixed code 9999999 with flag "C" and the
                        // customer's Dare amount in cents.
                        case "C":
                            counter++;
                            incassirecord += "9999999";
                            incassirecord += "C";
                            incassirecord += ((int)(conto.Dare * mult)).ToString("000000000000");
                            incassirecord += PadLeft("", 18);
                            incassirecord += "000000";
                            incassirecord += "0000";
                            incassirecord += "0000000000000000";
                            break;
                        case "G":
                            // A general entry is written only when it is a receipt account ("I").
                            // Its code and Avere amount are written under flag "D".
                            if (conto.TipoConto == "I")
                            {
                                counter++;
                                incassirecord += conto.CodiceConto.ToString("0000000");
                                incassirecord += "D";
                                incassirecord += ((int)(conto.Avere * mult)).ToString("000000000000");
                                incassirecord += PadLeft("", 18);
                                incassirecord += "000000";
                                incassirecord += "0000";
                                incassirecord += "0000000000000000";
                            }
                            break;
                    }
                }
            }

            // Tops the detail area up to 80 rows. When no rows were written, the part becomes 80
            // empty rows.
            for (int i = counter; i < 80; i++)
            {
                incassirecord += "0000000";
                incassirecord += " ";
                incassirecord += "000000000000";
                incassirecord += PadLeft("", 18);
                incassirecord += "000000";
                incassirecord += "0000";
                incassirecord += "0000000000000000";
            }

            return incassirecord;
        }

        /// <summary>
        /// Builds the closing part of the record, which is entirely blank or zero-filled. Only bridator
        /// total length and the order of the segments matter to the importer.
        /// </summary>
        private string EsportaContabilitaTeamSystemPiede()
        {
            string final = string.Empty;

            // Ten identical groups, each made of a space, "00", two eight-zero fields and
            // "000000".
            for (int i = 0; i < 10; i++)
            {
                final += " ";
                final += "00";
                final += "00000000";
                final += "00000000";
                final += "000000";
            }
            final += " ";
            final += "0";
            // The two 80-iteration loops and the 8-iteration loop write fixed runs of two-digit
            // zero fields. Their counts set the total length of this segment.
            for (int i = 0; i < 80; i++)
            {
                final += "00";
            }
            final += "0000000";
            final += "00000000";
            final += "000000000000";
            final += "000000000000";
            final += "000000000000";
            final += "000000000000";
            final += "000000000000";
            final += "000000000000";
            for (int i = 0; i < 8; i++)
            {
                final += "00";
            }
            for (int i = 0; i < 80; i++)
            {
                final += "00";
            }
            // The remaining fields are fixed blanks and zeros in a set order. No input is read, so
            // this segment is the same for every document.
            final += "    ";
            final += PadLeft("", 20);
            final += " ";
            final += " ";
            final += "0000000";
            final += "0000000";
            final += "0000000";
            final += "0000000";
            final += "0000000";
            final += "0000000";
            final += " ";
            final += " ";
            final += "00000000";
            final += "000";
            final += " ";
            final += " ";
            final += "00000000";
            final += "00000000";
            final += " ";
            final += PadLeft("", 20);
            final += "00";
            final += "0";
            final += "0000000";
            final += "00000000000";
            final += PadLeft("", 12);
            final += PadLeft("", 32);
            final += "00000000";
            final += " ";
            final += "000000";
            final += " ";
            final += "00";
            final += " ";
            for (int i = 0; i < 8; i++)
            {
                final += "000";
            }
            final += " ";
            final += PadLeft("", 16);
            final += " ";
            final += " ";
            final += " ";
            final += "0";
            final += " ";
            final += " ";
            final += " ";
            final += " ";
            final += "000000";
            final += PadLeft("", 27);

            return final;
        }
    }
}
