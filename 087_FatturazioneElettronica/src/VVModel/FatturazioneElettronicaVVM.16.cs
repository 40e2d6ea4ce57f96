/*
 * Builds the related-document and payment sections of a FatturaPA electronic invoice, once for
 * each of the two generated schema namespaces, ClasseFE122 and ClasseFE123, whose method pairs
 * differ only in the types they fill. DatiDocumentiCorrelati turns a list of Datifedocumenti into
 * either the DatiDDT block or one of five correlated-document blocks inside a DatiGeneraliType,
 * resolving each referenced row into an invoice line number through the supplied warehouse
 * movement or till receipt. Pagamenti reads the view-model's PartitaApertaFE,
 * CondizionePagamentoFE, Provenienza and AziendaCorrente and writes one DatiPagamento block, with
 * one detail per instalment, into the first invoice body. LeggiNazione maps a municipality code
 * and an ISO country code to the country code used in the invoice.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Controlli;
using System.Windows;
using System.Windows.Controls;
using Microsoft.Win32;
using System.Windows.Controls.Primitives;
using Newtonsoft.Json;
using OpenPop;
using System.Xml.Serialization;
using GestioneAnagrafica;
using LibreriaWS;
using LibreriaMagazzino;
using LibreriaHotel;
using FatturazioneElettronica.ClasseFE122;
using FatturazioneElettronica.ClasseFE123;
using System.Windows.Controls.Ribbon;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        #region AGGIUNTA DATI DOCUMENTI CORRELATI
        /// <summary>
        /// Fills one block of datiGenerali from listadocumenti and leaves every other block
        /// untouched. The Sezione of the first document alone decides which block is written, so
        /// the whole list is treated as belonging to that section. movimento and cassa are needed
        /// only when a row carries the matching id; parcella is not read in this body.
        /// </summary>
        private void DatiDocumentiCorrelati(ClasseFE122.DatiGeneraliType datiGenerali, ObservableCollection<LibreriaMagazzino.Model.Datifedocumenti> listadocumenti, LibreriaMagazzino.Model.Movimentimagazzino movimento, LibreriaHotel.Model.Cassa cassa, LibreriaPaghe.Model.Parcella parcella)
        {
            // A null or empty list writes nothing, so datiGenerali keeps whatever it already had.
            if (listadocumenti != null && listadocumenti.Count() != 0)
            {
                // Any section other than "BO" goes to the generic correlated-document type; "BO"
                // goes to the DDT branch further down.
                if (listadocumenti.First().Sezione != "BO")
                {
                    // One output element for each input document, filled in list order through the
                    // index i.
                    ClasseFE122.DatiDocumentiCorrelatiType[] listadocdati = new ClasseFE122.DatiDocumentiCorrelatiType[listadocumenti.Count()];
                    int i = 0;
                    foreach (LibreriaMagazzino.Model.Datifedocumenti itemdf in listadocumenti)
                    {
                        listadocdati[i] = new ClasseFE122.DatiDocumentiCorrelatiType();
                        listadocdati[i].IdDocumento = itemdf.NumeroDocumento;
                        // Data is set only for a non-null, non-zero date, and DataSpecified is
                        // raised with it so the serializer writes the date only in that case.
                        if (!itemdf.DataDocumento.IsNullOrZero())
                        {
                            listadocdati[i].Data = itemdf.DataDocumento.Value;
                            listadocdati[i].DataSpecified = true;
                        }
                        if (!string.IsNullOrEmpty(itemdf.CodiceCommessaConvenzione))
                            listadocdati[i].CodiceCommessaConvenzione = itemdf.CodiceCommessaConvenzione;
                        if (!string.IsNullOrEmpty(itemdf.CodiceCUP))
                            listadocdati[i].CodiceCUP = itemdf.CodiceCUP;
                        if (!string.IsNullOrEmpty(itemdf.CodiceCIG))
                            listadocdati[i].CodiceCIG = itemdf.CodiceCIG;
                        // Rows turn into line references only when the document has at least one
                        // row; otherwise RiferimentoNumeroLinea stays null.
                        if (itemdf.ListaRighi != null && itemdf.ListaRighi.Count() !=0)
                        {
                            // The array has one slot for each row, and a advances for every row,
                            // so a row with neither id set leaves its slot null. For example,
                            // three rows where only the second has an id give [null, "n", null].
                            listadocdati[i].RiferimentoNumeroLinea = new string[itemdf.ListaRighi.Count()];
                            int a = 0;
                            foreach (LibreriaMagazzino.Model.Datiferighimovimenti itemr in itemdf.ListaRighi)
                            {
                                if (!itemr.IdMovimentiMagazzinoArticoli.IsNullOrZero())
                                {
                                    // First throws InvalidOperationException if movimento has no
                                    // article row with this id, and movimento must not be null
                                    // whenever any row carries a movement id.
                                    var righemov = movimento.ListaMovimentiArticoli.First(x => x.Id == itemr.IdMovimentiMagazzinoArticoli);
                                    listadocdati[i].RiferimentoNumeroLinea[a] = righemov.NumeroLinea.ToString();
                                }
                                // Checked after the movement id, so a row carrying both ids ends
                                // up with the till-receipt line number in its slot.
                                if (!itemr.IdCassaDettaglio.IsNullOrZero())
                                {
                                    var righecassa = cassa.ListaDettaglio.First(x => x.Id == itemr.IdCassaDettaglio);
                                    listadocdati[i].RiferimentoNumeroLinea[a] = righecassa.NumeroLinea.ToString();
                                }
                                a++;
                            }
                        }
                        i++;
                    }
                    // The finished array is stored in the block named by the first document's
                    // section; a section code matching none of the five cases leaves datiGenerali
                    // unchanged.
                    switch (listadocumenti.First().Sezione)
                    {
                        case "OA":
                            datiGenerali.DatiOrdineAcquisto = listadocdati;
                            break;
                        case "CO":
                            datiGenerali.DatiContratto = listadocdati;
                            break;
                        case "CV":
                            datiGenerali.DatiConvenzione = listadocdati;
                            break;
                        case "RI":
                            datiGenerali.DatiRicezione = listadocdati;
                            break;
                        case "FC":
                            datiGenerali.DatiFattureCollegate = listadocdati;
                            break;
                    }
                }
                else
                {
                    // DDT branch: one DatiDDTType for each document, with number and date copied
                    // only when present.
                    var ListaDDT = new ClasseFE122.DatiDDTType[listadocumenti.Count()];
                    int i = 0;
                    foreach (LibreriaMagazzino.Model.Datifedocumenti itemf in listadocumenti)
                    {
                        ListaDDT[i] = new ClasseFE122.DatiDDTType();
                        if (!string.IsNullOrEmpty(itemf.NumeroDocumento))
                            ListaDDT[i].NumeroDDT = itemf.NumeroDocumento;
                        if (!itemf.DataDocumento.IsNullOrZero())
                            ListaDDT[i].DataDDT = itemf.DataDocumento.Value;
                        //Dati movimenti
                        if (itemf.ListaRighi != null && itemf.ListaRighi.Count() != 0)
                        {
                            // Unlike the generic branch, a advances only when a line number is
                            // actually written, so the references are packed at the front. With
                            // rows whose lines are 4, missing and 7, the array of three becomes
                            // ["4", "7", null].
                            ListaDDT[i].RiferimentoNumeroLinea = new string[itemf.ListaRighi.Count()];
                            int a = 0;
                            foreach (LibreriaMagazzino.Model.Datiferighimovimenti itemr in itemf.ListaRighi)
                            {
                                if (!itemr.IdMovimentiMagazzinoArticoli.IsNullOrZero())
                                {
                                    // FirstOrDefault makes a row whose article is not found in
                                    // movimento be skipped instead of throwing, and a line number
                                    // of 0 is skipped too. Only warehouse rows are read here; till
                                    // rows are ignored.
                                    var righemov = movimento.ListaMovimentiArticoli.FirstOrDefault(x => x.Id == itemr.IdMovimentiMagazzinoArticoli);
                                    if (righemov != null && righemov.NumeroLinea != 0)
                                    {
                                        ListaDDT[i].RiferimentoNumeroLinea[a] = righemov.NumeroLinea.ToString();
                                        a++;
                                    }                                    
                                }                                
                            }
                        }
                        i++;
                    }
                    // Replaces any DatiDDT block already present on datiGenerali.
                    datiGenerali.DatiDDT = ListaDDT;
                }
            }            
        }

        /// <summary>
        /// Same procedure as the ClasseFE122 overload above, writing into the ClasseFE123
        /// DatiGeneraliType; any change to one overload has to be repeated in the other to keep
        /// both schema versions consistent.
        /// </summary>
        private void DatiDocumentiCorrelati(ClasseFE123.DatiGeneraliType datiGenerali, ObservableCollection<LibreriaMagazzino.Model.Datifedocumenti> listadocumenti, LibreriaMagazzino.Model.Movimentimagazzino movimento, LibreriaHotel.Model.Cassa cassa, LibreriaPaghe.Model.Parcella parcella)
        {
            if (listadocumenti != null && listadocumenti.Count() != 0)
            {
                if (listadocumenti.First().Sezione != "BO")
                {
                    ClasseFE123.DatiDocumentiCorrelatiType[] listadocdati = new ClasseFE123.DatiDocumentiCorrelatiType[listadocumenti.Count()];
                    int i = 0;
                    foreach (LibreriaMagazzino.Model.Datifedocumenti itemdf in listadocumenti)
                    {
                        listadocdati[i] = new ClasseFE123.DatiDocumentiCorrelatiType();
                        listadocdati[i].IdDocumento = itemdf.NumeroDocumento;
                        if (!itemdf.DataDocumento.IsNullOrZero())
                        {
                            listadocdati[i].Data = itemdf.DataDocumento.Value;
                            listadocdati[i].DataSpecified = true;
                        }
                        if (!string.IsNullOrEmpty(itemdf.CodiceCommessaConvenzione))
                            listadocdati[i].CodiceCommessaConvenzione = itemdf.CodiceCommessaConvenzione;
                        if (!string.IsNullOrEmpty(itemdf.CodiceCUP))
                            listadocdati[i].CodiceCUP = itemdf.CodiceCUP;
                        if (!string.IsNullOrEmpty(itemdf.CodiceCIG))
                            listadocdati[i].CodiceCIG = itemdf.CodiceCIG;
                        if (itemdf.ListaRighi != null && itemdf.ListaRighi.Count() != 0)
                        {
                            // Slot per row with a advancing on every row, exactly as in the other
                            // overload, so unmatched rows leave null slots and a till id overrides
                            // a movement id.
                            listadocdati[i].RiferimentoNumeroLinea = new string[itemdf.ListaRighi.Count()];
                            int a = 0;
                            foreach (LibreriaMagazzino.Model.Datiferighimovimenti itemr in itemdf.ListaRighi)
                            {
                                if (!itemr.IdMovimentiMagazzinoArticoli.IsNullOrZero())
                                {
                                    var righemov = movimento.ListaMovimentiArticoli.First(x => x.Id == itemr.IdMovimentiMagazzinoArticoli);
                                    listadocdati[i].RiferimentoNumeroLinea[a] = righemov.NumeroLinea.ToString();
                                }
                                if (!itemr.IdCassaDettaglio.IsNullOrZero())
                                {
                                    var righecassa = cassa.ListaDettaglio.First(x => x.Id == itemr.IdCassaDettaglio);
                                    listadocdati[i].RiferimentoNumeroLinea[a] = righecassa.NumeroLinea.ToString();
                                }
                                a++;
                            }
                        }
                        i++;
                    }
                    switch (listadocumenti.First().Sezione)
                    {
                        case "OA":
                            datiGenerali.DatiOrdineAcquisto = listadocdati;
                            break;
                        case "CO":
                            datiGenerali.DatiContratto = listadocdati;
                            break;
                        case "CV":
                            datiGenerali.DatiConvenzione = listadocdati;
                            break;
                        case "RI":
                            datiGenerali.DatiRicezione = listadocdati;
                            break;
                        case "FC":
                            datiGenerali.DatiFattureCollegate = listadocdati;
                            break;
                    }
                }
                else
                {
                    // DDT branch for ClasseFE123, with packed line references and missing or zero
                    // line numbers skipped.
                    var ListaDDT = new ClasseFE123.DatiDDTType[listadocumenti.Count()];
                    int i = 0;
                    foreach (LibreriaMagazzino.Model.Datifedocumenti itemf in listadocumenti)
                    {
                        ListaDDT[i] = new ClasseFE123.DatiDDTType();
                        if (!string.IsNullOrEmpty(itemf.NumeroDocumento))
                            ListaDDT[i].NumeroDDT = itemf.NumeroDocumento;
                        if (!itemf.DataDocumento.IsNullOrZero())
                            ListaDDT[i].DataDDT = itemf.DataDocumento.Value;
                        //Dati movimenti
                        if (itemf.ListaRighi != null && itemf.ListaRighi.Count() != 0)
                        {
                            ListaDDT[i].RiferimentoNumeroLinea = new string[itemf.ListaRighi.Count()];
                            int a = 0;
                            foreach (LibreriaMagazzino.Model.Datiferighimovimenti itemr in itemf.ListaRighi)
                            {
                                if (!itemr.IdMovimentiMagazzinoArticoli.IsNullOrZero())
                                {
                                    var righemov = movimento.ListaMovimentiArticoli.FirstOrDefault(x => x.Id == itemr.IdMovimentiMagazzinoArticoli);
                                    if (righemov !=null && righemov.NumeroLinea != 0)
                                    {
                                        ListaDDT[i].RiferimentoNumeroLinea[a] = righemov.NumeroLinea.ToString();
                                        a++;
                                    }                                    
                                }
                            }
                        }
                        i++;
                    }
                    datiGenerali.DatiDDT = ListaDDT;
                }
            }
        }
        #endregion //AGGIUNTA DATI DOCUMENTI CORRELATI

        #region AGGIUNTA PAGAMENTI
        /// <summary>
        /// Writes the payment section into the first body of fe only when there are instalments and
        /// a payment type is set; otherwise fe is left as it is. fe.FatturaElettronicaBody must
        /// already hold at least one element.
        /// </summary>
        private void Pagamenti(ClasseFE122.FatturaElettronicaType fe)
        {
            // Both conditions are needed: the instalment list feeds DettaglioPagamento and
            // FETipoPagamento feeds ModalitaPagamento, so a missing type writes no payment section
            // at all.
            if ((PartitaApertaFE!=null && PartitaApertaFE.ListaScadenze != null && PartitaApertaFE.ListaScadenze.Count() != 0) && (CondizionePagamentoFE != null && !string.IsNullOrEmpty(CondizionePagamentoFE.FETipoPagamento)))
            {
                // Only the first instalment and its first collection are compared; when both dates
                // are equal for a "PAR" document, the method returns before touching
                // DatiPagamento.
                if (Provenienza == "PAR" && (PartitaApertaFE.ListaScadenze.First().ListaIncassi.FirstOrDefault() != null && PartitaApertaFE.ListaScadenze.First().ListaIncassi.First().Data == PartitaApertaFE.ListaScadenze.First().Data))
                    return;
                // Always exactly one DatiPagamento block, which replaces any array already on the
                // body.
                fe.FatturaElettronicaBody[0].DatiPagamento = new ClasseFE122.DatiPagamentoType[1];
                fe.FatturaElettronicaBody[0].DatiPagamento[0] = new ClasseFE122.DatiPagamentoType();
                // TP02 is the default for a single instalment, TP01 replaces it when there is more
                // than one, and the id check below can override both with TP03. For example, three
                // instalments with a different id give TP01.
                fe.FatturaElettronicaBody[0].DatiPagamento[0].CondizioniPagamento = ClasseFE122.CondizioniPagamentoType.TP02;
                if (PartitaApertaFE.ListaScadenze.Count() > 1)
                    fe.FatturaElettronicaBody[0].DatiPagamento[0].CondizioniPagamento = ClasseFE122.CondizioniPagamentoType.TP01;
                if (CondizionePagamentoFE != null)
                {
                    if (CondizionePagamentoFE.IdTabTipoPagamento == 23976)
                        fe.FatturaElettronicaBody[0].DatiPagamento[0].CondizioniPagamento = ClasseFE122.CondizioniPagamentoType.TP03;
                }
                // One detail for each instalment, filled in list order through i.
                fe.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento = new ClasseFE122.DettaglioPagamentoType[PartitaApertaFE.ListaScadenze.Count()];
                int i = 0;
                foreach (Libreria.PartiteAperte.Partitescadenze rigascadenza in PartitaApertaFE.ListaScadenze)
                {
                    fe.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[i] = new ClasseFE122.DettaglioPagamentoType();
                    // Enum.Parse needs FETipoPagamento to match a ModalitaPagamentoType member
                    // name exactly, with the same case; any other text throws ArgumentException
                    // and stops the method partway, leaving a half-filled DatiPagamento. Every
                    // instalment gets the same payment method.
                    fe.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[i].ModalitaPagamento = (ClasseFE122.ModalitaPagamentoType)Enum.Parse(typeof(ClasseFE122.ModalitaPagamentoType), CondizionePagamentoFE.FETipoPagamento);
                    fe.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[i].DataScadenzaPagamento = rigascadenza.Data;
                    fe.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[i].DataScadenzaPagamentoSpecified = true;
                    fe.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[i].ImportoPagamento = rigascadenza.Importo;
                    // The company IBAN is read again on each pass for the same company id; an
                    // empty result simply leaves IBAN unset on that detail.
                    var coordiban = LibreriaMagazzino.Effetti.LeggiIbanAzienda(AziendaCorrente.IdAnagrafica);
                    if (!string.IsNullOrEmpty(coordiban))
                        fe.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[i].IBAN = coordiban;
                    i++;
                }
            }
        }

        /// <summary>
        /// ClasseFE123 twin of the ClasseFE122 Pagamenti, with the same conditions, defaults and
        /// per-instalment loop.
        /// </summary>
        private void Pagamenti(ClasseFE123.FatturaElettronicaType fe)
        {
            if ((PartitaApertaFE != null && PartitaApertaFE.ListaScadenze != null && PartitaApertaFE.ListaScadenze.Count() != 0) && (CondizionePagamentoFE != null && !string.IsNullOrEmpty(CondizionePagamentoFE.FETipoPagamento)))
            {
                // Same rule as above: a PAR document whose first instalment was collected on bridator
                // due date gets no DatiPagamento.
                if (Provenienza == "PAR" && (PartitaApertaFE.ListaScadenze.First().ListaIncassi.FirstOrDefault() != null && PartitaApertaFE.ListaScadenze.First().ListaIncassi.First().Data == PartitaApertaFE.ListaScadenze.First().Data))
                    return;
                // Overwrites any existing DatiPagamento with a single new block.
                fe.FatturaElettronicaBody[0].DatiPagamento = new ClasseFE123.DatiPagamentoType[1];
                fe.FatturaElettronicaBody[0].DatiPagamento[0] = new ClasseFE123.DatiPagamentoType();
                // TP02 for one instalment, TP01 for several, TP03 when the payment-type id matches
                // the check below.
                fe.FatturaElettronicaBody[0].DatiPagamento[0].CondizioniPagamento = ClasseFE123.CondizioniPagamentoType.TP02;
                if (PartitaApertaFE.ListaScadenze.Count() > 1)
                    fe.FatturaElettronicaBody[0].DatiPagamento[0].CondizioniPagamento = ClasseFE123.CondizioniPagamentoType.TP01;
                if (CondizionePagamentoFE != null)
                {
                    if (CondizionePagamentoFE.IdTabTipoPagamento == 23976)
                        fe.FatturaElettronicaBody[0].DatiPagamento[0].CondizioniPagamento = ClasseFE123.CondizioniPagamentoType.TP03;
                }
                fe.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento = new ClasseFE123.DettaglioPagamentoType[PartitaApertaFE.ListaScadenze.Count()];
                int i = 0;
                foreach (Libreria.PartiteAperte.Partitescadenze rigascadenza in PartitaApertaFE.ListaScadenze)
                {
                    fe.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[i] = new ClasseFE123.DettaglioPagamentoType();
                    // The same exact, case-sensitive name match applies here; a value with no
                    // member in ClasseFE123.ModalitaPagamentoType throws.
                    fe.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[i].ModalitaPagamento = (ClasseFE123.ModalitaPagamentoType)Enum.Parse(typeof(ClasseFE123.ModalitaPagamentoType), CondizionePagamentoFE.FETipoPagamento);
                    fe.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[i].DataScadenzaPagamento = rigascadenza.Data;
                    fe.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[i].DataScadenzaPagamentoSpecified = true;
                    fe.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[i].ImportoPagamento = rigascadenza.Importo;
                    // Read from the current company, not from the customer, and repeated for each
                    // instalment.
                    var coordiban = LibreriaMagazzino.Effetti.LeggiIbanAzienda(AziendaCorrente.IdAnagrafica);
                    if (!string.IsNullOrEmpty(coordiban))
                        fe.FatturaElettronicaBody[0].DatiPagamento[0].DettaglioPagamento[i].IBAN = coordiban;
                    i++;
                }
            }
        }
        #endregion //AGGIUNTA PAGAMENTI

        /// <summary>
        /// Returns the country code for the invoice: "IT" whenever the municipality code does not
        /// start with "Z", otherwise the ISO code, with "GR" rewritten to "EL", the prefix Greece
        /// uses in EU VAT numbers. For example, a code starting with "Z" and "GR" gives "EL", the
        /// same code and "FR" gives "FR", and a code not starting with "Z" gives "IT" whatever the
        /// ISO code is.
        /// </summary>
        private static string LeggiNazione(string codicecomume, string codiceIso2)
        {
            // The check is on the first character only and is case-sensitive, so a code starting
            // with a lowercase "z" also yields "IT". codicecomume must not be null, because
            // StartsWith is called on it directly.
            if (!codicecomume.StartsWith("Z"))
            {
                return "IT";
            }
            else
            {
                //Switch per nazioni particolari
                if (codiceIso2 == "GR") return "EL";
                else return codiceIso2;

            }
        }
    }
}
