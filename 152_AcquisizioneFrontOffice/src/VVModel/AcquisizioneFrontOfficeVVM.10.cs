#nullable disable
using AcquisizioneFrontOffice.DataAccess;
using AcquisizioneFrontOffice.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.ComponentModel;
using System.Diagnostics.Metrics;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Xml.Linq;
using static System.Net.Mime.MediaTypeNames;
using static Libreria.WMIQueries;
using System.Collections.ObjectModel;
using System.Windows.Media.Media3D;

namespace AcquisizioneFrontOffice.VVModel {
    public partial class AcquisizioneFrontOfficeVVM : INotifyPropertyChanged {

        #region [ ---------------- FUNZIONI PUBBLICHE ---------------- ]

        /// <summary>
        /// Resets all three codes first so values from a previous record never carry over. When
        /// swstessodb is true the ids are looked up in ListaCommesse, ListaCantieri and
        /// ListaCentriCosto; an id that is null or zero leaves its code empty, and First throws if
        /// a non-zero id is not in its list. When swstessodb is false or null, the given strings
        /// are used as they are, with no lookup.
        /// </summary>
        private void clcCentroCosto(bool? swstessodb, int? idappaltocommessa, int? idcantiere, int? idcentrocosto, string appaltocommessa, string cantiere, string centrocosto) {
            CodiceAppalto = string.Empty;
            CodiceCantiere = string.Empty;
            CodiceCentroCosto = string.Empty;
            if (swstessodb == true) {
                if (!idappaltocommessa.IsNullOrZero()) { CodiceAppalto = ListaCommesse.First(x => x.Id == idappaltocommessa).Codice; }
                if (!idcantiere.IsNullOrZero()) { CodiceCantiere = ListaCantieri.First(x => x.Id == idcantiere).Codice; }
                if (!idcentrocosto.IsNullOrZero()) { CodiceCentroCosto = ListaCentriCosto.First(x => x.Id == idcentrocosto).Codice; }
            } else {
                CodiceAppalto = appaltocommessa;
                CodiceCantiere = cantiere;
                CodiceCentroCosto = centrocosto;
            }
        }

        /// <summary>
        /// Builds the whole file text in memory and writes it in one call at the end. The
        /// StreamWriter constructor with a path creates the file or truncates an existing
        /// TRAF2000.TXT of that name.
        /// </summary>
        private void EsportaTeamSystem() {
            NomeFile = PercorsoFile + @"\TRAF2000.TXT";
            StreamWriter sw = new StreamWriter(NomeFile);
            string esporta = string.Empty;
            // Sorting by date, then type, then number keeps all RF documents of one date next to
            // each other, after that date's FT and NC, which the per-date grouping below relies
            // on. The sorted collection replaces ListaCassaEsporta itself.
            ListaCassaEsporta = new ObservableCollection<CassaEsporta>(ListaCassaEsporta.OrderBy(d => d.DataDocumento).ThenBy(t => t.TipoDocumento).ThenBy(n => n.NumeroDocumento));
            // These four locals hold the RF group still being summed: its date, its IVA lines
            // merged by code, its account lines merged by account and side, and its running total.
            DateTime? dataprecedente = null;
            ObservableCollection<CassaEsportaIva> ivarf = new ObservableCollection<CassaEsportaIva>();
            ObservableCollection<CassaEsportaConti> contirf = new ObservableCollection<CassaEsportaConti>();
            decimal totalerf = default(decimal);
            string testata = string.Empty;
            foreach (CassaEsporta item in ListaCassaEsporta) {
                testata = string.Empty;
                // Set for every item before the switch, so the FT/NC builders read the causale and
                // sezionale of the item's own type; it is null when RaccordoCorrente has no
                // document with that code.
                DocumentoCorrente = RaccordoCorrente.ListaDocumenti.FirstOrDefault(x => x.CodiceDocumento == item.TipoDocumento);
                switch (item.TipoDocumento) {
                    case "FT" or "NC":
                        // An FT or NC first closes any pending RF group, so the summary of earlier
                        // receipts is written before this invoice. Example: RF totals of 100 and
                        // 50 on one date, then an FT on the next date: one RF line with total 150
                        // is written, then the two FT lines.
                        if (totalerf != 0) {
                            // The summary needs the RF document's causale, so DocumentoCorrente is
                            // switched here and restored to the item's own type after the flush.
                            DocumentoCorrente = RaccordoCorrente.ListaDocumenti.FirstOrDefault(x => x.CodiceDocumento == "RF");
                            testata = EsportaContabilitaRFTeamSystem(dataprecedente, totalerf, ivarf, contirf);
                            esporta += FunzioniStringhe.PadLeft(testata, 6998) + Environment.NewLine;
                            // Clearing the date makes the next RF open a new group instead of
                            // comparing against a closed one.
                            dataprecedente = null;
                            ivarf = new ObservableCollection<CassaEsportaIva>();
                            contirf = new ObservableCollection<CassaEsportaConti>();
                            totalerf = default(decimal);
                            DocumentoCorrente = RaccordoCorrente.ListaDocumenti.FirstOrDefault(x => x.CodiceDocumento == item.TipoDocumento);
                        }
                        // Each FT or NC produces two lines in this order: the main record, then
                        // the second record.
                        testata = EsportaContabilitaTeamSystemFTNC(item);
                        esporta += FunzioniStringhe.PadLeft(testata, 6998) + Environment.NewLine;
                        testata = EsportaContabilitaTeamSystemFTNCTipo1(item);
                        esporta += FunzioniStringhe.PadLeft(testata, 6998) + Environment.NewLine;
                        break;
                    case "RF":
                        // The first RF at the start or after a flush opens a group on its own
                        // date.
                        if (dataprecedente is null) {
                            dataprecedente = item.DataDocumento;
                            ivarf = new ObservableCollection<CassaEsportaIva>();
                            contirf = new ObservableCollection<CassaEsportaConti>();
                            totalerf = default(decimal);
                        }
                        // Same date: the receipt is merged into the group. A different date means
                        // the previous date's group is complete, so it is written and a new group
                        // is started with this receipt.
                        if (dataprecedente == item.DataDocumento) {
                            EsportaTeamSystemSommaIvaConti(item.ListaIva, item.ListaConti, ivarf, contirf);
                            totalerf += item.TotaleDocumento.ToDecimal();
                        } else {
                            DocumentoCorrente = RaccordoCorrente.ListaDocumenti.FirstOrDefault(x => x.CodiceDocumento == "RF");
                            testata = EsportaContabilitaRFTeamSystem(dataprecedente, totalerf, ivarf, contirf);
                            esporta += FunzioniStringhe.PadLeft(testata, 6998) + Environment.NewLine;
                            dataprecedente = item.DataDocumento;
                            ivarf = new ObservableCollection<CassaEsportaIva>();
                            contirf = new ObservableCollection<CassaEsportaConti>();
                            totalerf = default(decimal);
                            EsportaTeamSystemSommaIvaConti(item.ListaIva, item.ListaConti, ivarf, contirf);
                            totalerf += item.TotaleDocumento.ToDecimal();
                        }
                        break;
                    // Other document types write nothing; continue moves to the next item without
                    // touching the pending RF group.
                    default:
                        continue;
                }
            }
            // Flushes the last RF group, which no later FT, NC or date change closed. Like the
            // flush before an FT or NC, it is skipped when the group's total is zero.
            if (totalerf != 0) {
                DocumentoCorrente = RaccordoCorrente.ListaDocumenti.FirstOrDefault(x => x.CodiceDocumento == "RF");
                testata = EsportaContabilitaRFTeamSystem(dataprecedente, totalerf, ivarf, contirf);
                esporta += FunzioniStringhe.PadLeft(testata, 6998) + Environment.NewLine;
            }
            sw.Write(esporta);
            sw.Flush();
            sw.Close();
        }

        /// <summary>
        /// Merges one receipt's IVA and account lines into the running group lists ivarf and
        /// contirf. IVA lines are keyed by CodiceIva: a new code adds the line object itself, not a
        /// copy, so later receipts with that code add their Imponibile and Imposta onto that same
        /// object, which is still also in the first receipt's ListaIva.
        /// </summary>
        private void EsportaTeamSystemSommaIvaConti(ObservableCollection<CassaEsportaIva> listaiva, ObservableCollection<CassaEsportaConti> listaconti, ObservableCollection<CassaEsportaIva> ivarf, ObservableCollection<CassaEsportaConti> contirf) {
            foreach (CassaEsportaIva itemi in listaiva) {
                CassaEsportaIva rfi = ivarf.FirstOrDefault(x => x.CodiceIva == itemi.CodiceIva);
                if (rfi is null) {
                    ivarf.Add(itemi);
                } else {
                    rfi.Imponibile += itemi.Imponibile;
                    rfi.Imposta += itemi.Imposta;
                }
            }
            foreach (CassaEsportaConti itemc in listaconti) {
                // A Tipo "G" line with no account code gets one from RaccordoCorrente: TipoConto
                // "U" or "A" takes SottocontoAcconto when that is set and otherwise stays zero;
                // TipoConto null, empty, "S" or "SC" takes SottocontoSoggiorno. The code is
                // written back into the receipt's own line.
                if (itemc.Tipo == "G" && itemc.CodiceConto == 0L) {
                    if (itemc.TipoConto == "U" || itemc.TipoConto == "A") {
                        if (!RaccordoCorrente.SottocontoAcconto.IsNullOrZero())
                            itemc.CodiceConto = (long)RaccordoCorrente.SottocontoAcconto;
                    }
                    if (itemc.TipoConto is null || itemc.TipoConto == "" || itemc.TipoConto == "S" || itemc.TipoConto == "SC")
                        itemc.CodiceConto = (long)RaccordoCorrente.SottocontoSoggiorno;
                }
                // Tipo "I" lines still without a code are left out of the group; every other line,
                // including a "G" line whose code stayed zero, is merged.
                if (!(itemc.Tipo == "I" && itemc.CodiceConto == 0L)) {
                    // Two lines match when they share CodiceConto and sit on the same side: both
                    // have Dare, or, when either lacks Dare, both have Avere. Example: an existing
                    // line with only Dare 10 and a new line on the same account with only Avere 5
                    // do not match, so the Avere line is added on its own.
                    CassaEsportaConti rfc = contirf.FirstOrDefault(x => x.CodiceConto == itemc.CodiceConto && (itemc.Dare is null || x.Dare is null ? (itemc.Avere is not null && x.Avere is not null) : true));
                    if (rfc is null) {
                        // Added by reference, so amounts from later matching lines accumulate on
                        // this same object.
                        contirf.Add(itemc);
                    } else {
                        rfc.Dare = rfc.Dare.AggiungiValore(itemc.Dare);
                        rfc.Avere = rfc.Avere.AggiungiValore(itemc.Avere);
                        rfc.Imponibile = rfc.Imponibile.AggiungiValore(itemc.Imponibile);
                        rfc.Imposta = rfc.Imposta.AggiungiValore(itemc.Imposta);
                    }
                }
            }
        }

        /// <summary>
        /// Fills zero account codes on an FT or NC document's own lines before they are written,
        /// with the same rule as the RF merge except that only a null or empty TipoConto takes
        /// SottocontoSoggiorno; "S" and "SC" lines keep code zero here.
        /// </summary>
        private void EsportaTeamSystemConti(ObservableCollection<CassaEsportaConti> listaconti) {
            foreach (CassaEsportaConti itemc in listaconti) {
                if (itemc.Tipo == "G" && itemc.CodiceConto == 0L) {
                    if (itemc.TipoConto == "U" || itemc.TipoConto == "A") {
                        if (!RaccordoCorrente.SottocontoAcconto.IsNullOrZero())
                            itemc.CodiceConto = (long)RaccordoCorrente.SottocontoAcconto;
                    }
                    if (itemc.TipoConto is null || itemc.TipoConto == "")
                        itemc.CodiceConto = (long)RaccordoCorrente.SottocontoSoggiorno;
                }
            }
        }

        #endregion [ ---------------- FUNZIONI PUBBLICHE ---------------- ]

        #region [ ---------------- FUNZIONI PRIVATE ---------------- ]

        /// <summary>
        /// Builds the main record of one FT or NC from seven sections in fixed order and width:
        /// header 12, customer 255, document 207, IVA 260, accounts 152, collections 5206, footer
        /// 907. It relies on DocumentoCorrente already holding the item's document type.
        /// </summary>
        private string EsportaContabilitaTeamSystemFTNC(CassaEsporta item) {
            string testata = string.Empty;
            testata = FunzioniStringhe.PadLeft(EsportaContabilitaTeamSystemTestata(), 12);
            testata += FunzioniStringhe.PadLeft(EsportaContabilitaTeamSystemCliente(item.Anagrafica), 255);
            testata += FunzioniStringhe.PadLeft(EsportaContabilitaTeamSystemDocumento(item.DataDocumento, item.NumeroDocumento), 207);
            // If TotaleDocumento is null, this cast throws.
            testata += FunzioniStringhe.PadLeft(EsportaContabilitaTeamSystemIva(item.ListaIva, (decimal)item.TotaleDocumento!), 260);
            // Runs before the accounts and collections sections so both see the filled-in account
            // codes.
            EsportaTeamSystemConti(item.ListaConti);
            testata += FunzioniStringhe.PadLeft(EsportaContabilitaTeamSystemConti(item.ListaConti), 152);
            testata += FunzioniStringhe.PadLeft(EsportaContabilitaTeamSystemIncassi(item.ListaConti, item.TipoDocumento), 5206);
            testata += FunzioniStringhe.PadRight(EsportaContabilitaTeamSystemPiede(), 907);
            return testata;
        }

        /// <summary>
        /// Builds the second record that follows each FT or NC main line. Apart from the activity
        /// code at the start and the document number near the end, every field is a constant blank
        /// or zero filler, so changing the length of any literal moves every field after it.
        /// </summary>
        private string EsportaContabilitaTeamSystemFTNCTipo1(CassaEsporta item) {
            string testata = string.Empty;
            // The activity code is printed with at least five digits: "00000" pads short values
            // with zeros but does not cut longer ones, and a null code makes the cast throw. This
            // record carries "31" where the main record's header carries "30".
            testata = ((long)RaccordoCorrente.CodiceAttivitaContabilizzazione!).ToString("00000");
            testata += "31";//ATTIVITA' CONTABILE
            testata += "00000";//CASSA 00000
            testata += "00";//CONTO CONTABILE 00
            testata += "   ";//CAUSALE PRIMA NOTA
            testata += "00000000000000";//PROVVI PER CASSE PRE 97
            // Twenty repeated payment slots. The field widths in the loop must stay as they are
            // for every later field to keep bridator position.
            for (int iii = 0; iii < 20; iii++) {
                testata += FunzioniStringhe.PadLeft("", 8); //BANCA
                testata += "000000000000"; //DATA DISTINTA
                testata += "000000000000"; //DATA VALUTA
                testata += " "; //C/S ANT
                testata += "000000000000"; //IMPORTO PER CASSA
                testata += "000000000000"; //IMPORTO PER BANCA
                testata += "000000000000"; //IMPORTO PER CARTE DI CREDITO
                testata += " "; //FLAG BANCA/CC
                testata += " "; //C/S CONTRO ASSEGNI
                testata += "000"; //CODICE PRIVA NOTA
                testata += "000"; //CODICE PRIVA NOTA BANCA
                testata += "000"; //CODICE CLIENTE CARTA DI CREDITO
                testata += "  "; //2 DECIMALI
                testata += "  "; //2 DECIMALI
                testata += " "; //2 DECIMALI
            }
            testata += " ";//SEGNO ABBUONO
            testata += "000000";//ARROTONDAMENTI X 20
            testata += FunzioniStringhe.PadLeft("", 173);//TESTATA
            testata += "0";
            testata += "00000000000";
            testata += "0000";
            testata += "0000000000";
            testata += "00000000000";
            testata += "000000";
            testata += "00";
            testata += "    ";
            testata += "00000000";
            testata += "00000000000";
            testata += "0";
            testata += "    ";
            testata += "            ";
            testata += "            ";
            testata += "00000";
            testata += "00000";
            testata += "0000";
            testata += "00000000000";
            testata += " ";
            //NOTA INTRA
            //QUANTITA' 9 DECIMALI
            //IMPONIBILE
            testata += "00000000000";
            testata += "00000000000";
            testata += "00000000000";
            testata += "00000000000";
            testata += "           ";
            //DATA REGISTRAZIONE
            testata += "00000000";
            //PROVVIGIONI
            testata += "00000000000";
            testata += "00000000000";
            testata += "00000000";
            testata += "00000000";
            testata += "00";
            testata += "00";
            testata += "000";
            testata += "00000000000";
            testata += "000";
            testata += "000";
            testata += FunzioniStringhe.PadLeft("", 178);//TESTATA
            testata += "000";
            testata += "00000";
            testata += "00000";
            testata += FunzioniStringhe.PadLeft("", 30);//TESTATA
            testata += "00";
            testata += "000000000000";
            // Twelve identical groups of zero-filled numeric fields, each ending with two blanks.
            for (int iii = 0; iii < 12; iii++) {
                testata += "00";
                testata += "00000000";
                testata += "0";
                testata += "000000000000";
                testata += "000000000000000";
                testata += "000000000000";
                testata += "000000000000000";
                testata += " ";
                testata += " ";
            }
            testata += "0000";
            // Twelve single blank fields.
            for (int ii = 0; ii < 12; ii++) {
                testata += " "; //2 DECIMALI
            }
            testata += "               ";//IMPORTO SPESE ANTICIPATE
            testata += "               ";//IMPORTO SPESE ANTICIPATE
            testata += FunzioniStringhe.PadLeft("", 294);//TESTATA
            // Twenty repeated pairs of a blank field and a zero-filled field.
            for (int iii = 0; iii < 20; iii++) {
                testata += "   ";//TRASPORTO VEICOLO
                testata += "0000000000000000";//DATA/ORA CONSEGNA
            }
            // Twenty repeated groups of blank and zero-filled fields, each ending with its own
            // filler.
            for (int iii = 0; iii < 20; iii++) {
                testata += "      ";//TT COMPENSAZIONE
                testata += "000"; //CONTO CORRENTE
                testata += "000000000000"; //IMPORTO BASE ECONOMICO
                testata += "000000000000"; //IMPORTO BASE ECONOMICO
                testata += "00000000"; //DATA PRIMA SCADENZA
                testata += " ";
                testata += " ";
                testata += "000000"; //MOV INCASS/PAGAM
                testata += "000000"; //MOV INCASS/PAGAM
                testata += "000000"; //MOV INCASS/PAGAM
                testata += "00"; //FILLER
                testata += "               "; //FILLER
                testata += " ";
                testata += "   ";
                testata += "                "; //RESTANTE RIGA
            }
            testata += " ";
            testata += "000000";
            // Eight option flags, all set to "N".
            for (int ii = 0; ii < 8; ii++) {
                testata += "N"; //OPZIONI ALFANUMERICHE
            }
            testata += "               ";//Filler
            testata += " ";
            testata += "00";
            testata += "000000000000";
            // The only item-specific field: NumeroDocumento in 20 characters, followed by 1056
            // blanks for the rest of the record.
            testata += FunzioniStringhe.PadLeft(item.NumeroDocumento, 20);
            testata += FunzioniStringhe.PadLeft("", 1056);
            return testata;
        }

        /// <summary>
        /// Builds one summary record for all RF receipts of a date, with the same seven sections
        /// and widths as the FT/NC main record. The customer section comes from a new, empty
        /// Anagrafica, the document section gets the group's date and an empty number, and the IVA,
        /// accounts and collections sections use the merged ivarf and contirf lists with totalerf.
        /// EsportaTeamSystemConti is not called here because codes were already filled during
        /// merging.
        /// </summary>
        private string EsportaContabilitaRFTeamSystem(DateTime? dataprecedente, decimal totalerf, ObservableCollection<CassaEsportaIva> ivarf, ObservableCollection<CassaEsportaConti> contirf) {
            string testata = string.Empty;
            testata = FunzioniStringhe.PadLeft(EsportaContabilitaTeamSystemTestata(), 12);
            testata += FunzioniStringhe.PadLeft(EsportaContabilitaTeamSystemCliente(new AcquisizioneFrontOffice.Model.Anagrafica()), 255);
            // The cast needs dataprecedente set; callers only come here after an RF has opened a
            // group, which sets it.
            testata += FunzioniStringhe.PadLeft(EsportaContabilitaTeamSystemDocumento((DateTime)dataprecedente, ""), 207);
            testata += FunzioniStringhe.PadLeft(EsportaContabilitaTeamSystemIva(ivarf, totalerf), 260);
            testata += FunzioniStringhe.PadLeft(EsportaContabilitaTeamSystemConti(contirf), 152);
            testata += FunzioniStringhe.PadLeft(EsportaContabilitaTeamSystemIncassi(contirf, "RF"), 5206);
            testata += FunzioniStringhe.PadRight(EsportaContabilitaTeamSystemPiede(), 907);
            return testata;
        }

        /// <summary>
        /// The 12-character header: five-digit activity code, the record type "30", then five
        /// zeros.
        /// </summary>
        private string EsportaContabilitaTeamSystemTestata() {
            string testata = string.Empty;
            testata = ((long)RaccordoCorrente.CodiceAttivitaContabilizzazione!).ToString("00000");
            testata += "30";//ATTIVITA' CONTABILE
            testata += "00000";//CASSA 00000
            return testata;
        }

        /// <summary>
        /// Builds the customer section for a front-office Anagrafica; the field widths below add up
        /// to exactly the 255 the callers reserve. ComuneLegale is looked up by CodiceCatastale in
        /// RicercaComuneProvider.ListaComuni for town, province and, in the foreign branch, the
        /// erario code; First throws if the code is not in that list.
        /// </summary>
        private string EsportaContabilitaTeamSystemCliente(AcquisizioneFrontOffice.Model.Anagrafica anagrafica) {
            string cliente = string.Empty;
            cliente = FunzioniStringhe.PadRight(anagrafica.RagionprineVane, 32);//RAGIONE SOCIALE
            cliente += FunzioniStringhe.PadRight(anagrafica.IndirizzoLegale, 30);//INDIRIZZO
            cliente += FunzioniStringhe.PadRight(anagrafica.CapLegale, 5);//CAP
            if (!string.IsNullOrEmpty(anagrafica.ComuneLegale)) {
                cliente += FunzioniStringhe.PadRight(GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == anagrafica.ComuneLegale).Descrizione, 25);//COMUNE
                cliente += FunzioniStringhe.PadRight(GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == anagrafica.ComuneLegale).Provincia, 2);//PROVINCIA
            } else {
                cliente += FunzioniStringhe.PadRight("", 25);//COMUNE
                cliente += FunzioniStringhe.PadRight("", 2);//PROVINCIA
            }
            // A non-empty code not starting with "Z" takes the domestic branch with codice fiscale
            // and partita IVA. A "Z" code, which in Italian cadastral codes marks a foreign
            // country, or an empty code writes a zero partita IVA and the foreign VAT and fiscal
            // codes instead.
            if (!string.IsNullOrEmpty(anagrafica.ComuneLegale) && !anagrafica.ComuneLegale.StartsWith("Z")) {
                cliente += FunzioniStringhe.PadRight(anagrafica.CodiceFiscale, 16);//CODICE FISCALE
                cliente += FunzioniStringhe.PadRight(anagrafica.PartitaIva, 11);//PARTITA IVA
                cliente += "N00";//ITO N000 - EXTRATO
                cliente += "0000";//CODICE ERARIO 
                cliente += FunzioniStringhe.PadLeft("", 12);//INTRA CEE
                cliente += FunzioniStringhe.PadLeft("", 20);//COD FISCALE ESTERO
            } else {
                cliente += FunzioniStringhe.PadLeft("", 16);//CODICE FISCALE
                cliente += "00000000000";//PARTITA IVA
                cliente += "N00";//ITO N000 - EXTRATO
                if (!string.IsNullOrEmpty(anagrafica.ComuneLegale)) {
                    // The erario code is printed with at least four digits.
                    cliente += GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == anagrafica.ComuneLegale).CodiceErario.ToString("0000");//CODICE ERARIO 
                } else {
                    cliente += "0000";//CODICE ERARIO 
                }
                cliente += FunzioniStringhe.PadRight(anagrafica.CodiceIvaEstero, 12);//INTRA CEE
                cliente += FunzioniStringhe.PadRight(anagrafica.CodiceFiscaleEstero, 20);//COD FISCALE ESTERO
            }
            cliente += " ";//FISCALE
            cliente += "00000000";//CODICE MECCANOGRAFICO
            cliente += FunzioniStringhe.PadLeft("", 25);//LUOGO CONSEGNA
            cliente += FunzioniStringhe.PadLeft("", 2);//PROVINCIA
            cliente += FunzioniStringhe.PadLeft("", 4);//IMPORTO SPESE SCORTA X2
            cliente += FunzioniStringhe.PadLeft("", 20);//RICERCA
            cliente += FunzioniStringhe.PadLeft("", 4);//RICERCA
            cliente += FunzioniStringhe.PadLeft("", 9);//RICERCA
            cliente += "0000000";//RICERCA
            cliente += "0000";//PRIMO TASTO FUNZIONE
            cliente += "00000";//PREZZO LORDO UNITARIO
            cliente += "00000";//PREZZO NETTO
            cliente += "0";//COD PAG E ABB
            return cliente;
        }

        /// <summary>
        /// Same 255-character customer layout for a GestioneAnagrafica Anagrafica, with the same
        /// domestic and foreign split as the other overload. A null anagrafica yields blank
        /// variable fields at the same widths, so the columns after this section do not move.
        /// </summary>
        private string EsportaContabilitaTeamSystemCliente(GestioneAnagrafica.Model.Anagrafica anagrafica) {
            string cliente = string.Empty;
            if (anagrafica is null) {
                cliente = FunzioniStringhe.PadRight("", 32);//RAGIONE SOCIALE
                cliente += FunzioniStringhe.PadRight("", 30);//INDIRIZZO
                cliente += FunzioniStringhe.PadRight("", 5);//CAP
                cliente += FunzioniStringhe.PadRight("", 25);//COMUNE
                cliente += FunzioniStringhe.PadRight("", 2);//PROVINCIA
                cliente += FunzioniStringhe.PadRight("", 16);//CODICE FISCALE
                cliente += FunzioniStringhe.PadRight("", 11);//PARTITA IVA
                cliente += "N00";//ITO N000 - EXTRATO
                cliente += "0000";//CODICE ERARIO 
                cliente += FunzioniStringhe.PadLeft("", 12);//INTRA CEE
                cliente += FunzioniStringhe.PadLeft("", 20);//COD FISCALE ESTERO
                cliente += " ";//FISCALE
                cliente += "00000000";//CODICE MECCANOGRAFICO
                cliente += FunzioniStringhe.PadLeft("", 25);//LUOGO CONSEGNA
                cliente += FunzioniStringhe.PadLeft("", 2);//PROVINCIA
                cliente += FunzioniStringhe.PadLeft("", 4);//IMPORTO SPESE SCORTA X2
                cliente += FunzioniStringhe.PadLeft("", 20);//RICERCA
                cliente += FunzioniStringhe.PadLeft("", 4);//RICERCA
                cliente += FunzioniStringhe.PadLeft("", 9);//RICERCA
                cliente += "0000000";//RICERCA
                cliente += "0000";//PRIMO TASTO FUNZIONE
                cliente += "00000";//PREZZO LORDO UNITARIO
                cliente += "00000";//PREZZO NETTO
                cliente += "0";//COD PAG E ABB
            } else {
                cliente = FunzioniStringhe.PadRight(anagrafica.RagionprineVane, 32);//RAGIONE SOCIALE
                cliente += FunzioniStringhe.PadRight(anagrafica.IndirizzoLegale, 30);//INDIRIZZO
                cliente += FunzioniStringhe.PadRight(anagrafica.CapLegale, 5);//CAP
                if (!string.IsNullOrEmpty(anagrafica.ComuneLegale)) {
                    cliente += FunzioniStringhe.PadRight(GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == anagrafica.ComuneLegale).Descrizione, 25);//COMUNE
                    cliente += FunzioniStringhe.PadRight(GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == anagrafica.ComuneLegale).Provincia, 2);//PROVINCIA
                } else {
                    cliente += FunzioniStringhe.PadRight("", 25);//COMUNE
                    cliente += FunzioniStringhe.PadRight("", 2);//PROVINCIA
                }
                if (!string.IsNullOrEmpty(anagrafica.ComuneLegale) && !anagrafica.ComuneLegale.StartsWith("Z")) {
                    cliente += FunzioniStringhe.PadRight(anagrafica.CodiceFiscale, 16);//CODICE FISCALE
                    cliente += FunzioniStringhe.PadRight(anagrafica.PartitaIva, 11);//PARTITA IVA
                    cliente += "N00";//ITO N000 - EXTRATO
                    cliente += "0000";//CODICE ERARIO 
                    cliente += FunzioniStringhe.PadLeft("", 12);//INTRA CEE
                    cliente += FunzioniStringhe.PadLeft("", 20);//COD FISCALE ESTERO
                } else {
                    cliente += FunzioniStringhe.PadLeft("", 16);//CODICE FISCALE
                    cliente += "00000000000";//PARTITA IVA
                    cliente += "N00";//ITO N000 - EXTRATO
                    if (!string.IsNullOrEmpty(anagrafica.ComuneLegale)) {
                        cliente += GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == anagrafica.ComuneLegale).CodiceErario.ToString("0000");//CODICE ERARIO 
                    } else {
                        cliente += "0000";//CODICE ERARIO 
                    }
                    cliente += FunzioniStringhe.PadRight(anagrafica.CodiceIvaEstero, 12);//INTRA CEE
                    cliente += FunzioniStringhe.PadRight(anagrafica.CodiceFiscaleEstero, 20);//COD FISCALE ESTERO
                }
                cliente += " ";//FISCALE
                cliente += "00000000";//CODICE MECCANOGRAFICO
                cliente += FunzioniStringhe.PadLeft("", 25);//LUOGO CONSEGNA
                cliente += FunzioniStringhe.PadLeft("", 2);//PROVINCIA
                cliente += FunzioniStringhe.PadLeft("", 4);//IMPORTO SPESE SCORTA X2
                cliente += FunzioniStringhe.PadLeft("", 20);//RICERCA
                cliente += FunzioniStringhe.PadLeft("", 4);//RICERCA
                cliente += FunzioniStringhe.PadLeft("", 9);//RICERCA
                cliente += "0000000";//RICERCA
                cliente += "0000";//PRIMO TASTO FUNZIONE
                cliente += "00000";//PREZZO LORDO UNITARIO
                cliente += "00000";//PREZZO NETTO
                cliente += "0";//COD PAG E ABB
            }
            return cliente;
        }

        /// <summary>
        /// Builds the 207-character document section. Causale code, causale text and IVA sezionale
        /// come from DocumentoCorrente, so the caller must set it to the record's document type
        /// first; a null TSSezionaleIVA makes the cast throw.
        /// </summary>
        private string EsportaContabilitaTeamSystemDocumento(DateTime datadocumento, string numerodocumento) {
            string documento = string.Empty;
            documento += FunzioniStringhe.PadRight(DocumentoCorrente.CausaleContabile, 3);//CODICE CAUSALE
            documento += FunzioniStringhe.PadRight(DocumentoCorrente.TSDescrizioneCausale, 15);//TESTO CAUSALE
            documento += FunzioniStringhe.PadLeft("", 18);//CODICE PAGAMENTO
            documento += FunzioniStringhe.PadLeft("", 34);//DESCRIZIONE PAGAMENTO
            documento += FunzioniStringhe.PadLeft("", 34);//DESCRIZIONE PAGAMENTO
            documento += "00000000";//DATA SCADENZA
            // Registration date as DDMMYYYY with zero padding, so day 5 of month 3 is written
            // "0503" before the four-digit year.
            documento += datadocumento.Day.ToString("00") + datadocumento.Month.ToString("00") + datadocumento.Year.ToString("0000");//DATA REGISTRAZIONE
            documento += "00000000";//DATA TARIFFA
            // The document number gets five characters; RF summaries pass an empty number.
            documento += FunzioniStringhe.PadRight(numerodocumento, 5);//NUMERO DOC
            documento += ((long)DocumentoCorrente.TSSezionaleIVA!).ToString("00");//SEZIONALE IVA
            documento += "000000";//SCONTO DI TESTATA % PRIMO
            documento += "0000";//SCONTO DI TESTATA % SECONDO
            documento += "000";//PERCENTUALE RIC.CASHBACK
            documento += "0000000000000";//PREZZO DI TARIFFA
            documento += "00000000";//QUANTITA' TARIFFA
            documento += "0000000000000000";//TOTALE IMPONIBILE NON SCRIVIBILE
            documento += "0000000000000000";//IMPORTO IVA
            documento += "000000";//GIORNI BLOCCO
            return documento;
        }

        #endregion
    }
}
