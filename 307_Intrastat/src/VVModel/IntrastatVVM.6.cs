/*
 * Builds the body of a fixed-width text file of Intrastat records, and handles the nomenclature
 * loading and page navigation of the same view model. CreaCorpo walks ElencoIntra and keeps the
 * rows of one model letter and one operation kind. Each kept row becomes a common header plus a
 * field layout chosen by ModelloStampa, the model and the operation, and is handed to
 * ScriviRecord; DataFattura formats invoice dates. It reads state set elsewhere (DatiAnnuali,
 * AziendaCorrente, NumeroRiferimentoFile, AnnoStampa, and the ListaComuni and ListaConsegna
 * lookups) and appends progress text to MessaggioCreaFile. CaricaNomenclature replaces one year's
 * codes from a '#'-separated file, and every page exit goes through ChiudiPage.
 */
using System;
using System.Collections.Immutable;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Intrastat.DataAccess;
using Intrastat.Model;
using Libreria;
using Libreria.GestioneTabelle;

namespace Intrastat.VVModel
{
    public partial class IntrastatVVM : System.ComponentModel.INotifyPropertyChanged
    {
        /// <summary>
        /// Row selection by operazione: "R" takes rows with any non-null type other than "C", "C"
        /// takes only type "C", and null takes only rows with no type. Progressivo is a local
        /// counter, so each call starts its numbering again at 1.
        /// </summary>
        private void CreaCorpo(StreamWriter sw, string modello, string operazione)
        {
            // Each call adds one line naming the model, so the text grows across the calls that
            // build a file.
            MessaggioCreaFile = MessaggioCreaFile + "Preparazione modello " + modello + Environment.NewLine;
            Int32 Progressivo = 0;
            string rigaScrittura = string.Empty;
            foreach (Intrastat.Model.IntrastatStampa riga in ElencoIntra)
            {
                // The model letter is the first character of Chiave. An empty Chiave throws here,
                // and so does a null one.
                if (riga.Chiave.Substring(0, 1) == modello)
                {
                    bool fareRiga = false;
                    // An operazione other than "R", "C" or null matches no case, so fareRiga stays
                    // false and nothing is written.
                    switch (operazione)
                    {
                        case "R":
                            if (riga.TipoOperazione != null && riga.TipoOperazione != "C")
                                fareRiga = true;
                            break;
                        case "C":
                            if (riga.TipoOperazione != null && riga.TipoOperazione == "C")
                                fareRiga = true;
                            break;
                        case null:
                            if (riga.TipoOperazione == null)
                                fareRiga = true;
                            break;
                    }
                    if (fareRiga)
                    {
                        // The VAT number in the header comes from the yearly delegate when one is
                        // set and non-zero. Otherwise it comes from the current company's own
                        // registry entry. It is looked up again for every written row.
                        Anagrafica delegato = new Anagrafica();
                        if (!FunzioniNumeriche.IsNullOrZero(this.DatiAnnuali.IdAnagraficaDelegato))
                        { delegato = GestioneAnagraficaProvider.GetAnagrafica((int)this.DatiAnnuali.IdAnagraficaDelegato); }
                        else
                        {
                            delegato = GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);
                        }

                        // Only rows that pass the filter advance the counter. Skipped rows leave
                        // no gap in the numbering.
                        Progressivo++;
                        rigaScrittura = string.Empty;
                        // Header layout: "EUROX", the delegate VAT number padded to 11, the
                        // six-digit file reference, one kind digit, then the five-digit
                        // progressive. Example: reference 12, normal goods, third record gives
                        // "EUROX" + VAT + "000012" + "1" + "00003".
                        rigaScrittura = "EUROX";
                        rigaScrittura += FunzioniStringhe.PadLeft(delegato.PartitaIva, 11);
                        // A reference above 999999 prints more than six digits and shifts every
                        // later field to the right.
                        rigaScrittura += NumeroRiferimentoFile.ToString("000000");
                        // A services correction ("S" with "C") matches no inner case, so bridator
                        // header gets no kind digit. The record is one character shorter from here
                        // on.
                        switch (modello)
                        {
                            // Kind digits: goods use 1 for normal, 2 for rectification and 5 for
                            // correction; services use 3 for normal and 4 for rectification.
                            case "B":
                                switch (operazione)
                                {
                                    case "R":
                                        rigaScrittura += "2";
                                        break;
                                    case "C":
                                        rigaScrittura += "5";
                                        break;
                                    case null:
                                        rigaScrittura += "1";
                                        break;
                                }
                                break;
                            case "S":
                                switch (operazione)
                                {
                                    case "R":
                                        rigaScrittura += "4";
                                        break;
                                    case null:
                                        rigaScrittura += "3";
                                        break;
                                }
                                break;
                        }
                        // The progressive is counted after the kind digit. It reaches six
                        // characters from the 100000th record of a call.
                        rigaScrittura += Progressivo.ToString("00000");
                        // "A" selects the purchase layouts and "C" the sales layouts. For any
                        // other value, and for any model and operation pair without a case below,
                        // Progressivo has already advanced but no record is written.
                        switch (ModelloStampa)
                        {
                            case "A":   // DATI ACQUISTI
                                switch (modello)
                                {
                                    case "B":
                                        switch (operazione)
                                        {
                                            case "R":
                                                // The reference period is a two-digit month or "00",
                                                // then a one-digit quarter or "0", then the
                                                // two-digit year. Example: a monthly row for March
                                                // 2023 gives "03" "0" "23". A null AnnoRiferimento
                                                // throws on .Value.
                                                if (!FunzioniNumeriche.IsNullOrZero(riga.MeseRiferimento))
                                                    rigaScrittura += riga.MeseRiferimento.Value.ToString("00");
                                                else
                                                    rigaScrittura += "00";
                                                if (!FunzioniNumeriche.IsNullOrZero(riga.TrimestreRiferimento))
                                                    rigaScrittura += riga.TrimestreRiferimento.Value.ToString("0");
                                                else
                                                    rigaScrittura += "0";
                                                rigaScrittura += (riga.AnnoRiferimento % 100).Value.ToString("00");
                                                // First throws InvalidOperationException when no
                                                // entry in ListaComuni has this Stato as its
                                                // CodiceCatastale. Here the code is not passed
                                                // through PadLeft, unlike the other layouts.
                                                rigaScrittura += ListaComuni.First(x => x.CodiceCatastale == riga.Stato).CodiceIntra;
                                                // The partner VAT code is padded right to 12
                                                // characters.
                                                rigaScrittura += FunzioniStringhe.PadRight(riga.CodiceIva, 12);
                                                rigaScrittura += riga.TipoOperazione;
                                                // Amounts are 13 zero-padded digits, and the format
                                                // rounds fractions: 1234.56 gives "0000000001235". A
                                                // negative amount gains a leading minus sign and one
                                                // extra character.
                                                rigaScrittura += FunzioniNumeriche.ToDecimal(riga.Operazione).ToString("0000000000000");
                                                rigaScrittura += FunzioniNumeriche.ToDecimal(riga.OperazioneValuta).ToString("0000000000000");
                                                rigaScrittura += riga.NaturaTransazione;
                                                // Characters 0-3, 5-6 and 8-9 of the spaced code are
                                                // joined, so "1234 56 78" becomes "12345678". These
                                                // are the positions CaricaNomenclature uses when it
                                                // spaces 8-digit codes. A code shorter than 10
                                                // characters throws.
                                                if (!string.IsNullOrEmpty(riga.NomenclaturaCombinata))
                                                    rigaScrittura += riga.NomenclaturaCombinata.Substring(0, 4) + riga.NomenclaturaCombinata.Substring(5, 2) + riga.NomenclaturaCombinata.Substring(8, 2);
                                                else
                                                    rigaScrittura += "00000000";
                                                // The statistical value is added only when purchases
                                                // are filed monthly ("M"). Otherwise the record ends
                                                // after the nomenclature.
                                                if (DatiAnnuali.IntraPeriodoAcquisti == "M")
                                                    rigaScrittura += FunzioniNumeriche.ToDecimal(riga.ImportoStatistico).ToString("0000000000000");
                                                ScriviRecord(sw, rigaScrittura);
                                                break;
                                            case null:
                                                // Unlike the other layouts, an empty Stato writes
                                                // two padding characters instead of reaching the
                                                // lookup.
                                                if (!string.IsNullOrEmpty(riga.Stato))
                                                    rigaScrittura += FunzioniStringhe.PadLeft(ListaComuni.First(x => x.CodiceCatastale == riga.Stato).CodiceIntra, 2);
                                                else
                                                    rigaScrittura += FunzioniStringhe.PadLeft("", 2);
                                                rigaScrittura += FunzioniStringhe.PadRight(riga.CodiceIva, 12);
                                                rigaScrittura += FunzioniNumeriche.ToDecimal(riga.Operazione).ToString("0000000000000");
                                                rigaScrittura += FunzioniNumeriche.ToDecimal(riga.OperazioneValuta).ToString("0000000000000");
                                                rigaScrittura += riga.NaturaTransazione;
                                                if (!string.IsNullOrEmpty(riga.NomenclaturaCombinata))
                                                    rigaScrittura += riga.NomenclaturaCombinata.Substring(0, 4) + riga.NomenclaturaCombinata.Substring(5, 2) + riga.NomenclaturaCombinata.Substring(8, 2);
                                                else
                                                    rigaScrittura += "00000000";
                                                // The extended statistical block needs both monthly
                                                // purchase filing and IntraValoreAnnuoArrivi set to
                                                // true. Inside it, each First lookup throws when the
                                                // code is missing from its list.
                                                if (DatiAnnuali.IntraPeriodoAcquisti == "M" && DatiAnnuali.IntraValoreAnnuoArrivi == true)
                                                {
                                                    rigaScrittura += FunzioniNumeriche.ToDecimal(riga.Massa).ToString("0000000000");
                                                    rigaScrittura += FunzioniNumeriche.ToDecimal(riga.US).ToString("0000000000");
                                                    rigaScrittura += FunzioniNumeriche.ToDecimal(riga.ImportoStatistico).ToString("0000000000000");
                                                    rigaScrittura += ListaConsegna.First(x => x.Codice == riga.CondizioniConsegna).Sottotipo;
                                                    // The transport mode is one digit. When it is null
                                                    // or zero it is left out entirely, so every later
                                                    // field moves one place to the left.
                                                    if (!FunzioniNumeriche.IsNullOrZero(riga.ModoTrasporto))
                                                        rigaScrittura += FunzioniNumeriche.ToInt(riga.ModoTrasporto).ToString("0");
                                                    rigaScrittura += ListaComuni.First(x => x.CodiceCatastale == riga.PaeseProvenienza).CodiceIntra;
                                                    rigaScrittura += ListaComuni.First(x => x.CodiceCatastale == riga.PaeseOrigine).CodiceIntra;
                                                    rigaScrittura += riga.ProvinciaDestinazione;
                                                    // Only years from 2022 onwards append the second
                                                    // transaction-nature field.
                                                    if (AnnoStampa > 2021)
                                                        rigaScrittura += riga.NaturaTransazioneB;
                                                }
                                                ScriviRecord(sw, rigaScrittura);
                                                break;
                                        }
                                        break;
                                    case "S":
                                        switch (operazione)
                                        {
                                            case "R":
                                                // Service rectifications point at the original
                                                // declaration through bridator customs section, year,
                                                // protocol and section row. A null in any of these
                                                // throws on .Value.
                                                rigaScrittura += riga.SezioneDoganale.Value.ToString("000000");
                                                // Like the other values in this block, the year goes
                                                // through .Value, so a null year throws.
                                                rigaScrittura += (riga.AnnoRiferimento % 100).Value.ToString("00");
                                                rigaScrittura += riga.ProtocolloDichiarazione.Value.ToString("000000");
                                                rigaScrittura += riga.ProgressivoSezione.Value.ToString("00000");
                                                rigaScrittura += FunzioniStringhe.PadLeft(ListaComuni.First(x => x.CodiceCatastale == riga.Stato).CodiceIntra, 2);
                                                rigaScrittura += FunzioniStringhe.PadRight(riga.CodiceIva, 12);
                                                rigaScrittura += FunzioniNumeriche.ToDecimal(riga.Operazione).ToString("0000000000000");
                                                rigaScrittura += FunzioniNumeriche.ToDecimal(riga.OperazioneValuta).ToString("0000000000000");
                                                // The invoice number is padded right to 15
                                                // characters.
                                                rigaScrittura += FunzioniStringhe.PadRight(riga.NumeroFattura, 15);
                                                // DataFattura writes DDMMYY, or "000000" when there
                                                // is no date.
                                                rigaScrittura += DataFattura(riga.DataFattura);
                                                // A null or zero service code is left out, which
                                                // shortens the record by the field's width. Before
                                                // 2018 all six digits are kept. From 2018 the sixth
                                                // digit is forced to 0, so 123456 becomes "123450".
                                                if (!FunzioniNumeriche.IsNullOrZero(riga.CodiceServizio))
                                                {
                                                    if (AnnoStampa < 2018)
                                                        rigaScrittura += FunzioniNumeriche.ToInt(riga.CodiceServizio).ToString("000000");
                                                    else
                                                        rigaScrittura += riga.CodiceServizio.Value.ToString("000000").Substring(0, 5) + "0";
                                                }
                                                rigaScrittura += riga.ModalitaErogazione;
                                                rigaScrittura += riga.ModalitaIncasso;
                                                rigaScrittura += ListaComuni.First(x => x.CodiceCatastale == riga.PaeseProvenienza).CodiceIntra;
                                                ScriviRecord(sw, rigaScrittura);
                                                break;
                                            case null:
                                                rigaScrittura += FunzioniStringhe.PadLeft(ListaComuni.First(x => x.CodiceCatastale == riga.Stato).CodiceIntra, 2);
                                                rigaScrittura += FunzioniStringhe.PadRight(riga.CodiceIva, 12);
                                                rigaScrittura += FunzioniNumeriche.ToDecimal(riga.Operazione).ToString("0000000000000");
                                                // When purchases are not filed monthly, the currency
                                                // amount is still written, as thirteen zeros, so the
                                                // field positions stay the same.
                                                if (DatiAnnuali.IntraPeriodoAcquisti == "M")
                                                    rigaScrittura += FunzioniNumeriche.ToDecimal(riga.OperazioneValuta).ToString("0000000000000");
                                                else
                                                    rigaScrittura += FunzioniNumeriche.ToDecimal(0).ToString("0000000000000");
                                                rigaScrittura += FunzioniStringhe.PadRight(riga.NumeroFattura, 15);
                                                rigaScrittura += DataFattura(riga.DataFattura);
                                                if (!FunzioniNumeriche.IsNullOrZero(riga.CodiceServizio))
                                                {
                                                    if (AnnoStampa < 2018)
                                                        rigaScrittura += FunzioniNumeriche.ToInt(riga.CodiceServizio).ToString("000000");
                                                    else
                                                        rigaScrittura += riga.CodiceServizio.Value.ToString("000000").Substring(0, 5) + "0";
                                                }
                                                rigaScrittura += riga.ModalitaErogazione;
                                                rigaScrittura += riga.ModalitaIncasso;
                                                // In this layout the origin country is optional and
                                                // is skipped when empty, instead of failing the
                                                // lookup.
                                                if (!string.IsNullOrEmpty(riga.PaeseProvenienza))
                                                    rigaScrittura += ListaComuni.First(x => x.CodiceCatastale == riga.PaeseProvenienza).CodiceIntra;
                                                ScriviRecord(sw, rigaScrittura);
                                                break;
                                        }
                                        break;
                                }
                                break;
                            case "C":   // DATI VENDITE
                                switch (modello)
                                {
                                    case "B":
                                        switch (operazione)
                                        {
                                            case "R":
                                                // Same period encoding as for purchase
                                                // rectifications: month or "00", quarter or "0",
                                                // two-digit year.
                                                if (!FunzioniNumeriche.IsNullOrZero(riga.MeseRiferimento))
                                                    rigaScrittura += riga.MeseRiferimento.Value.ToString("00");
                                                else
                                                    rigaScrittura += "00";
                                                if (!FunzioniNumeriche.IsNullOrZero(riga.TrimestreRiferimento))
                                                    rigaScrittura += riga.TrimestreRiferimento.Value.ToString("0");
                                                else
                                                    rigaScrittura += "0";
                                                rigaScrittura += (riga.AnnoRiferimento % 100).Value.ToString("00");
                                                rigaScrittura += FunzioniStringhe.PadLeft(ListaComuni.First(x => x.CodiceCatastale == riga.Stato).CodiceIntra, 2);
                                                rigaScrittura += FunzioniStringhe.PadRight(riga.CodiceIva, 12);
                                                // Sales rectifications carry no currency amount, so
                                                // the nature field follows the amount directly.
                                                rigaScrittura += riga.TipoOperazione;
                                                rigaScrittura += FunzioniNumeriche.ToDecimal(riga.Operazione).ToString("0000000000000");
                                                rigaScrittura += riga.NaturaTransazione;
                                                if (!string.IsNullOrEmpty(riga.NomenclaturaCombinata))
                                                    rigaScrittura += riga.NomenclaturaCombinata.Substring(0, 4) + riga.NomenclaturaCombinata.Substring(5, 2) + riga.NomenclaturaCombinata.Substring(8, 2);
                                                else
                                                    rigaScrittura += "00000000";
                                                // Here the test uses the sales period setting,
                                                // IntraPeriodoVendite, instead of the purchase one.
                                                if (DatiAnnuali.IntraPeriodoVendite == "M")
                                                    rigaScrittura += FunzioniNumeriche.ToDecimal(riga.ImportoStatistico).ToString("0000000000000");
                                                ScriviRecord(sw, rigaScrittura);
                                                break;
                                            case null:
                                                rigaScrittura += FunzioniStringhe.PadLeft(ListaComuni.First(x => x.CodiceCatastale == riga.Stato).CodiceIntra, 2);
                                                rigaScrittura += FunzioniStringhe.PadRight(riga.CodiceIva, 12);
                                                rigaScrittura += FunzioniNumeriche.ToDecimal(riga.Operazione).ToString("0000000000000");
                                                rigaScrittura += riga.NaturaTransazione;
                                                if (!string.IsNullOrEmpty(riga.NomenclaturaCombinata))
                                                    rigaScrittura += riga.NomenclaturaCombinata.Substring(0, 4) + riga.NomenclaturaCombinata.Substring(5, 2) + riga.NomenclaturaCombinata.Substring(8, 2);
                                                else
                                                    rigaScrittura += "00000000";
                                                // For sales the extended block depends only on
                                                // monthly filing. No annual-value flag is checked,
                                                // unlike purchases.
                                                if (DatiAnnuali.IntraPeriodoVendite == "M")
                                                {
                                                    rigaScrittura += FunzioniNumeriche.ToDecimal(riga.Massa).ToString("0000000000");
                                                    rigaScrittura += FunzioniNumeriche.ToDecimal(riga.US).ToString("0000000000");
                                                    rigaScrittura += FunzioniNumeriche.ToDecimal(riga.ImportoStatistico).ToString("0000000000000");
                                                    rigaScrittura += ListaConsegna.First(x => x.Codice == riga.CondizioniConsegna).Sottotipo;
                                                    if (!FunzioniNumeriche.IsNullOrZero(riga.ModoTrasporto))
                                                        rigaScrittura += FunzioniNumeriche.ToInt(riga.ModoTrasporto).ToString("0");
                                                    rigaScrittura += ListaComuni.First(x => x.CodiceCatastale == riga.PaeseDestinazione).CodiceIntra;
                                                    rigaScrittura += riga.ProvinciaOrigine;
                                                    // From 2022 onwards the second nature is written,
                                                    // followed by the origin country code. For
                                                    // purchases, the origin country is written in every
                                                    // year.
                                                    if (AnnoStampa > 2021)
                                                    {
                                                        rigaScrittura += riga.NaturaTransazioneB;
                                                        rigaScrittura += ListaComuni.First(x => x.CodiceCatastale == riga.PaeseOrigine).CodiceIntra;
                                                    }
                                                }
                                                ScriviRecord(sw, rigaScrittura);
                                                break;
                                            case "C":   // Correzioni
                                                // Goods sales corrections carry no amounts. The
                                                // record holds the partner state, VAT code, nature,
                                                // destination country and the receiver's VAT code
                                                // padded to 12.
                                                rigaScrittura += FunzioniStringhe.PadLeft(ListaComuni.First(x => x.CodiceCatastale == riga.Stato).CodiceIntra, 2);
                                                rigaScrittura += FunzioniStringhe.PadRight(riga.CodiceIva, 12);
                                                rigaScrittura += riga.NaturaTransazione;
                                                rigaScrittura += ListaComuni.First(x => x.CodiceCatastale == riga.PaeseDestinazione).CodiceIntra;
                                                rigaScrittura += FunzioniStringhe.PadRight(riga.CodiceIvaDestinatario, 12);
                                                ScriviRecord(sw, rigaScrittura);
                                                break;
                                        }
                                        break;
                                    case "S":
                                        switch (operazione)
                                        {
                                            case "R":
                                                // Sales service rectifications point at the original
                                                // declaration in the same way as purchases. They
                                                // carry one amount with no currency value and end
                                                // with the destination country.
                                                rigaScrittura += riga.SezioneDoganale.Value.ToString("000000");
                                                rigaScrittura += (riga.AnnoRiferimento % 100).Value.ToString("00");
                                                rigaScrittura += riga.ProtocolloDichiarazione.Value.ToString("000000");
                                                rigaScrittura += riga.ProgressivoSezione.Value.ToString("00000");
                                                rigaScrittura += FunzioniStringhe.PadLeft(ListaComuni.First(x => x.CodiceCatastale == riga.Stato).CodiceIntra, 2);
                                                rigaScrittura += FunzioniStringhe.PadRight(riga.CodiceIva, 12);
                                                rigaScrittura += FunzioniNumeriche.ToDecimal(riga.Operazione).ToString("0000000000000");
                                                rigaScrittura += FunzioniStringhe.PadRight(riga.NumeroFattura, 15);
                                                rigaScrittura += DataFattura(riga.DataFattura);
                                                if (!FunzioniNumeriche.IsNullOrZero(riga.CodiceServizio))
                                                {
                                                    if (AnnoStampa < 2018)
                                                        rigaScrittura += FunzioniNumeriche.ToInt(riga.CodiceServizio).ToString("000000");
                                                    else
                                                        rigaScrittura += riga.CodiceServizio.Value.ToString("000000").Substring(0, 5) + "0";
                                                }
                                                rigaScrittura += riga.ModalitaErogazione;
                                                rigaScrittura += riga.ModalitaIncasso;
                                                rigaScrittura += ListaComuni.First(x => x.CodiceCatastale == riga.PaeseDestinazione).CodiceIntra;
                                                ScriviRecord(sw, rigaScrittura);
                                                break;
                                            case null:
                                                // The normal sales services layout is the
                                                // rectification layout without the four reference
                                                // fields.
                                                rigaScrittura += FunzioniStringhe.PadLeft(ListaComuni.First(x => x.CodiceCatastale == riga.Stato).CodiceIntra, 2);
                                                rigaScrittura += FunzioniStringhe.PadRight(riga.CodiceIva, 12);
                                                rigaScrittura += FunzioniNumeriche.ToDecimal(riga.Operazione).ToString("0000000000000");
                                                rigaScrittura += FunzioniStringhe.PadRight(riga.NumeroFattura, 15);
                                                rigaScrittura += DataFattura(riga.DataFattura);
                                                if (!FunzioniNumeriche.IsNullOrZero(riga.CodiceServizio))
                                                {
                                                    if (AnnoStampa < 2018)
                                                        rigaScrittura += FunzioniNumeriche.ToInt(riga.CodiceServizio).ToString("000000");
                                                    else
                                                        rigaScrittura += riga.CodiceServizio.Value.ToString("000000").Substring(0, 5) + "0";
                                                }
                                                rigaScrittura += riga.ModalitaErogazione;
                                                rigaScrittura += riga.ModalitaIncasso;
                                                rigaScrittura += ListaComuni.First(x => x.CodiceCatastale == riga.PaeseDestinazione).CodiceIntra;
                                                ScriviRecord(sw, rigaScrittura);
                                                break;
                                        }
                                        break;
                                }
                                break;
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Returns the date as day, month and two-digit year: 5 March 2024 gives "050324". "000000"
        /// stays when FunzioniNumeriche.IsNullOrZero reports the date as null or zero.
        /// </summary>
        private string DataFattura(DateTime? datafattura)
        {
            string data = "000000";
            if (!FunzioniNumeriche.IsNullOrZero(datafattura))
            {
                data = datafattura.Value.Day.ToString("00");
                data += datafattura.Value.Month.ToString("00");
                data += (datafattura.Value.Year % 100).ToString("00");
            }
            return data;
        }
        /// <summary>
        /// Every record passes through here, so all letters in a line, including invoice numbers
        /// and the letters from TipoOperazione, are uppercased. WriteLine then adds the writer's
        /// line terminator.
        /// </summary>
        private void ScriviRecord(StreamWriter sw, string riga)
        {
            riga = riga.ToUpper();
            sw.WriteLine(riga);
        }
        /// <summary>
        /// Formats 13 digits of the absolute value. A negative amount has bridator last digit swapped
        /// for a letter, 0→p through 9→y, so -125 becomes "000000000012u". Fractions are rounded by
        /// the format, and values of 10^13 or more produce more than 13 characters.
        /// </summary>
        private string ImportoNegativo(decimal valore)
        {
            string ValoreFormattato = Math.Abs(valore).ToString("0000000000000");
            if (valore < 0)
            {
                string carattere = string.Empty;
                switch (ValoreFormattato.Substring(12, 1))
                {
                    case "0":
                        carattere = "p";
                        break;
                    case "1":
                        carattere = "q";
                        break;
                    case "2":
                        carattere = "r";
                        break;
                    case "3":
                        carattere = "s";
                        break;
                    case "4":
                        carattere = "t";
                        break;
                    case "5":
                        carattere = "u";
                        break;
                    case "6":
                        carattere = "v";
                        break;
                    case "7":
                        carattere = "w";
                        break;
                    case "8":
                        carattere = "x";
                        break;
                    case "9":
                        carattere = "y";
                        break;
                }
                ValoreFormattato = ValoreFormattato.Substring(0, 12) + carattere;
            }
            return ValoreFormattato;
        }
        /// <summary>
        /// Has the RunWorkerCompleted signature. An exception raised in the worker is rethrown
        /// here, and the closing progress line is appended only when the work finished without
        /// error.
        /// </summary>
        private void FinePreperaFile(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null) throw e.Error;
            MessaggioCreaFile = MessaggioCreaFile + "Fine creazione file" + Environment.NewLine;
        }
        /// <summary>
        /// Sets the page to the current calendar year with no description before showing it.
        /// EsercizioNomenclatura then decides which year CaricaNomenclature deletes and fills.
        /// </summary>
        internal void Nomenclature()
        {
            EsercizioNomenclatura = DateTime.Today.Year;
            DescrizioneNomenclatura = null;
            VediPageNomenclature();
        }
        /// <summary>
        /// Deletes every code of EsercizioNomenclatura, then adds one record per non-empty line of
        /// the chosen file, and finally reloads ListaNomenclatura from the provider. Each line
        /// holds a code, a description and an optional supplementary unit, separated by '#'.
        /// </summary>
        internal void CaricaNomenclature()
        {
            string[] PathFile = Libreria.Varie.SceltaFile(@"w:\", "txt");
            // Only the first path returned by the file chooser is used.
            string LocationFile = PathFile[0];

            provider.CancellaNomenclature(EsercizioNomenclatura);

            // --Leggi la prima riga dal file
            StreamReader file = new StreamReader(LocationFile);
            string line = file.ReadLine();
            string[] separatori = new string[] { "[  ]" };
            while (line != null)
            {
                // ---------------- Scansione file -----------------------------
                if (!string.IsNullOrEmpty(line))
                {
                    var input = line.Split('#');
                    Intrastat.Model.Nomenclaturaintra r = new Intrastat.Model.Nomenclaturaintra();
                    r.Anno = EsercizioNomenclatura;
                    // Codes are spaced by length: "123456" becomes "1234 56" and "12345678"
                    // becomes "1234 56 78". Four-character codes and any other length are kept as
                    // read.
                    switch (input[0].Length)
                    {
                        case 4:
                            r.CodiceNomenclatura = input[0];
                            break;
                        case 6:
                            r.CodiceNomenclatura = input[0].Substring(0, 4) + " " + input[0].Substring(4, 2);
                            break;
                        case 8:
                            r.CodiceNomenclatura = input[0].Substring(0, 4) + " " + input[0].Substring(4, 2) + " " + input[0].Substring(6, 2);
                            break;
                        default:
                            r.CodiceNomenclatura = input[0];
                            break;
                    }
                    // A line without '#' throws on input[1]. A third field, when present, becomes
                    // the supplementary unit, and any further fields are ignored.
                    r.Descrizione = input[1];
                    if (input.Count() > 2) r.UnitaSupplementare = input[2];
                    provider.AggiungiNomenclatura(r);
                }

                line = file.ReadLine();
            }
            file.Close();
            // The list is reloaded from the provider, not built from the parsed lines, so it shows
            // whatever the provider now returns.
            ListaNomenclatura = provider.GetNomenclatura();
            MessageBox.Show("Fine caricamento");
        }
        internal void CPA2008()
        {
            // Clears the description before showing the page, so it opens empty each time.
            DescrizioneCpa2008 = null;
            VediPageCpa2008();
        }
        internal void CaricaCPA2008()
        {
            MessageBox.Show("Fine caricamento");
        }
        /// <summary>
        /// Raises PropertyChanged for the given name. It does nothing when no handler is attached.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null) PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
        }
        // -------------------- UCNomenclature ---------------------
        public void VediPageNomenclature()
        {
            // Opens the nomenclature user control on ListaUC, with this object passed to VediPage.
            Libreria.InfoPage.VediPage<UCIntrastatNomenclature>(ListaUC, this);
        }
        public void EsciPageNomenclature()
        {
            ChiudiPage();
        }
        public void VediPageCpa2008()
        {
            Libreria.InfoPage.VediPage<UCIntrastatCpa2008>(ListaUC, this);
        }
        public void EsciPageCpa2008()
        {
            ChiudiPage();
        }
        public void VediPageGestione()
        {
            // Commands are created on each entry to the management page and disposed on exit.
            // Leaving the page without having entered it would dispose null commands. They are
            // created before the page takes this model, as the page's buttons read them then.
            AggiornaCommand = new DelegateCommand(o => AggiornaIntrastat(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
            Libreria.InfoPage.VediPage<UCIntrastatGestione>(ListaUC, this);
        }
        /// <summary>
        /// Disposes the two commands created by VediPageGestione before the shared exit path runs.
        /// </summary>
        public void EsciPageGestione()
        {
            AggiornaCommand.Dispose();
            CancellaCommand.Dispose();
            ChiudiPage();
        }
        public void VediPageStampa()
        {
            Libreria.InfoPage.VediPage<UCIntrastatStampa>(ListaUC, this);
        }
        public void EsciPageStampa()
        {
            ChiudiPage();
        }
        /// <summary>
        /// Every page exit comes through here: the page is closed on ListaUC first, and
        /// LeggiIntrastat runs afterwards.
        /// </summary>
        private void ChiudiPage()
        {
            Libreria.InfoPage.EsciPage(ListaUC);
            LeggiIntrastat();
        }
    }
}
