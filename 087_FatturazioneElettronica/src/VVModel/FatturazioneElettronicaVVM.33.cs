/*
 * Builds parts of the electronic invoice object model (ClasseFE122 and ClasseFE123
 * FatturaElettronicaType) from accounting entries, and drives batch creation of invoices from
 * hotel cash documents. The accounting helpers write into FatturaElettronicaBody[0], so the caller
 * must allocate that body, and DatiGenerali.DatiGeneraliDocumento for the footer, before calling
 * them. Every amount is multiplied by the shared SegnoFe. InvioDocumentiHotel walks the hotel
 * documents in the selected range and sets shared fields (CliforFE, CodicePA, EmailPEc, SedeFE,
 * DatiFe, FEAnno, DatiAnnualiFE, PartitaApertaFE, CondizionePagamentoFE) before running the
 * header, body, related-document, footer, VAT, payment and send steps in that order.
 */
using System.Linq;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.IO;
using System.Security.Cryptography;
using System.Windows;
using Libreria;
using static Libreria.PartiteAperte;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using LibreriaPaghe;
using Microsoft.Win32;
using System.Xml.Serialization;
using DatiAnnuali = FatturazioneElettronica.Model.DatiAnnuali;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.ClasseFE123;
using FatturazioneElettronica.Model;
using LibreriaWS.WSAttivazioni;
using ArchiviProvider = LibreriaContabilita.DataAccess.ArchiviProvider;
using Codiciiva = LibreriaContabilita.Model.Codiciiva;
using Partite = Libreria.PartiteAperte.Partite;
using Datife = LibreriaMagazzino.Model.Datife;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        #region CONTABILITA

        #region CORPO

        //Solo Contabilita

        private void CorpoContabilita(ClasseFE123.FatturaElettronicaType fe, Primanota pn, ObservableCollection<Primanotadettagliofe> listafe)
        {

            // With no saved detail rows, each VAT row of the entry becomes one invoice line: the
            // entry description, quantity 1, unit "PZ", and the taxable amount as both unit and
            // total price. Example: VAT rows with taxable 100 and 50 give lines "1" and "2" priced
            // 100 and 50, each times SegnoFe.
            if (listafe == null || listafe.Count() == 0)
            {
                Int32 numrighe = pn.ListaIva.Count();
                fe.FatturaElettronicaBody[0].DatiBeniServizi = new DatiBeniServiziType();
                // The array is sized to the VAT row count, and the loop fills every slot in order;
                // conta is the 0-based slot and conta1 the 1-based NumeroLinea.
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee = new DettaglioLineeType[numrighe];
                Int32 conta = 0;
                foreach (Primanotaiva nota in pn.ListaIva)
                {
                    Int32 conta1 = conta + 1;
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta] = new DettaglioLineeType();
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta].NumeroLinea = conta1.ToString();
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta].Descrizione = ctrDescrizione(pn.DescrizioneRegistrazione);
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta].Quantita = 1.00000M;
                    // XmlSerializer writes Quantita only when QuantitaSpecified is true, so the
                    // flag must be set next to the value.
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta].QuantitaSpecified = true;
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta].UnitaMisura = "PZ";
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta].PrezzoUnitario = ImpostaValore(FunzioniNumeriche.ToDecimal(nota.Imponibile * SegnoFe));
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta].PrezzoTotale = ImpostaValore(FunzioniNumeriche.ToDecimal(nota.Imponibile * SegnoFe));
                    // The line's VAT data comes from CodiceIvaRigo using the VAT row's own code,
                    // so each line matches the row whose amount it carries.
                    CodiceIvaRigo(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta], nota.CodiceIva);
                    AltriDatiMagazzino(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta], pn.DataRegistrazione, null, null);

                    conta = conta + 1;
                }
            }
            else
            {
                // With detail rows, one line is written per stored row. Quantity, unit, unit price
                // and total are copied as stored; PrezzoTotale is not recomputed from Quantita and
                // PrezzoUnitario here.
                int numrighe = listafe.Count();
                fe.FatturaElettronicaBody[0].DatiBeniServizi = new DatiBeniServiziType();
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee = new DettaglioLineeType[numrighe];
                Int32 conta = 0;
                foreach (Primanotadettagliofe riga in listafe)
                {
                    Int32 conta1 = conta + 1;
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta] = new DettaglioLineeType();
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta].NumeroLinea = conta1.ToString();
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta].Descrizione = ctrDescrizione(riga.Descrizione);
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta].Quantita = riga.Quantita;
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta].QuantitaSpecified = true;
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta].UnitaMisura = riga.UM;
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta].PrezzoUnitario = ImpostaValore(FunzioniNumeriche.ToDecimal(riga.PrezzoUnitario * SegnoFe));
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta].PrezzoTotale = ImpostaValore(FunzioniNumeriche.ToDecimal(riga.PrezzoTotale * SegnoFe));
                    CodiceIvaRigo(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta], riga.CodiceIva);
                    // Detail rows get the registration date of the entry, not a date of their own.
                    AltriDatiMagazzino(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[conta], pn.DataRegistrazione, null, null);

                    conta = conta + 1;
                }
            }
        }

        #endregion

        #region PIEDE

        //Solo Contabilita
        private void PiedeContabilita(FatturazioneElettronica.ClasseFE122.FatturaElettronicaType fe, Primanota pn, Causalicontabili causalecontabile)
        {
            // The document total is the entry total with the SegnoFe sign; .Value on a null
            // TotaleRegistrazione throws InvalidOperationException.
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento = pn.TotaleRegistrazione.Value * SegnoFe;
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumentoSpecified = true;

            // The causal array holds two entries only when the customer has bridator own causal text;
            // the second one starts with " - ".
            int numero = String.IsNullOrEmpty(CliforFE.DatiAnagrafici.FECausale) ? 1 : 2;
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale = new string[numero];
            // The first causal element is always the accounting causal description, whether or not
            // the customer text follows.
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] = causalecontabile.Descrizione;

            if (!String.IsNullOrEmpty(CliforFE.DatiAnagrafici.FECausale))
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[1] = " - " + ctrDescrizione(CliforFE.DatiAnagrafici.FECausale);
        }

        /// <summary>
        /// Same footer rules as the ClasseFE122 overload, written against the ClasseFE123 types.
        /// </summary>
        private void PiedeContabilita(FatturazioneElettronica.ClasseFE123.FatturaElettronicaType fe, Primanota pn, Causalicontabili causalecontabile)
        {
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento = pn.TotaleRegistrazione.Value * SegnoFe;
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumentoSpecified = true;

            int numero = String.IsNullOrEmpty(CliforFE.DatiAnagrafici.FECausale) ? 1 : 2;
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale = new string[numero];
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] = causalecontabile.Descrizione;

            if (!String.IsNullOrEmpty(CliforFE.DatiAnagrafici.FECausale))
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[1] = " - " + ctrDescrizione(CliforFE.DatiAnagrafici.FECausale);
        }
        #endregion

        #region TotaliIva

        //Solo Contabilita
        private void TotaliIvaContabilita(ClasseFE122.FatturaElettronicaType fe, Primanota pn)
        {
            // One summary is written per VAT row, with no grouping: two rows with the same code
            // give two summary entries.
            int Count = pn.ListaIva.Count();

            fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo = new ClasseFE122.DatiRiepilogoType[Count];

            int conf = 0;
            foreach (Primanotaiva primanotaiva in pn.ListaIva)
            {
                string IVAEsigibile = string.Empty;

                // The VAT code record is read for each row to get its rate, Natura and legal
                // reference.
                Codiciiva codiciiva = ArchiviProvider.GetCodiciIva(primanotaiva.CodiceIva);

                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf] = new ClasseFE122.DatiRiepilogoType();
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].AliquotaIVA = FunzioniNumeriche.ToDecimal(codiciiva.Aliquota);
                // Natura is written only when it is non-empty, not "N0", and the rate is null or
                // zero; the rate is then forced to 0.00. Example: rate 0 with Natura "N2" gives
                // AliquotaIVA 0.00 and Natura N2, while rate 22 with Natura "N2" keeps 22 and
                // omits Natura. Enum.Parse throws if the stored Natura is not an enum member.
                if (!String.IsNullOrEmpty(codiciiva.Natura) && codiciiva.Natura != "N0" && Libreria.FunzioniNumeriche.IsNullOrZero(codiciiva.Aliquota))
                {
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].AliquotaIVA = 0.00M;
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].Natura = (ClasseFE122.NaturaType)Enum.Parse(typeof(ClasseFE122.NaturaType), codiciiva.Natura);
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].NaturaSpecified = true;
                }
                // Exigibility is always "I" in this path, whatever the VAT code holds.
                IVAEsigibile = "I";
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].ImponibileImporto = ImpostaValore(primanotaiva.Imponibile * SegnoFe);
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].Imposta = ImpostaValore(primanotaiva.Imposta * SegnoFe);
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].EsigibilitaIVA = (ClasseFE122.EsigibilitaIVAType)Enum.Parse(typeof(ClasseFE122.EsigibilitaIVAType), IVAEsigibile);
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].EsigibilitaIVASpecified = true;
                // RiferimentoNormativo is left unset when the code has no reference, so the
                // element is not written.
                if (!String.IsNullOrEmpty(codiciiva.RiferimentoNormativo))
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].RiferimentoNormativo = codiciiva.RiferimentoNormativo;
                conf = conf + 1;

            }
        }

        /// <summary>
        /// Same summary rules as the ClasseFE122 overload, written against the ClasseFE123 types.
        /// </summary>
        private void TotaliIvaContabilita(ClasseFE123.FatturaElettronicaType fe, Primanota pn)
        {
            int Count = pn.ListaIva.Count();

            fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo = new DatiRiepilogoType[Count];

            int conf = 0;
            foreach (Primanotaiva primanotaiva in pn.ListaIva)
            {
                string IVAEsigibile = string.Empty;

                Codiciiva codiciiva = ArchiviProvider.GetCodiciIva(primanotaiva.CodiceIva);

                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf] = new DatiRiepilogoType();
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].AliquotaIVA = FunzioniNumeriche.ToDecimal(codiciiva.Aliquota);
                if (!String.IsNullOrEmpty(codiciiva.Natura) && codiciiva.Natura != "N0" && Libreria.FunzioniNumeriche.IsNullOrZero(codiciiva.Aliquota))
                {
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].AliquotaIVA = 0.00M;
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].Natura = (NaturaType)Enum.Parse(typeof(NaturaType), codiciiva.Natura);
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].NaturaSpecified = true;
                }
                IVAEsigibile = "I";
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].ImponibileImporto = ImpostaValore(primanotaiva.Imponibile * SegnoFe);
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].Imposta = ImpostaValore(primanotaiva.Imposta * SegnoFe);
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].EsigibilitaIVA = (EsigibilitaIVAType)Enum.Parse(typeof(EsigibilitaIVAType), IVAEsigibile);
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].EsigibilitaIVASpecified = true;
                if (!String.IsNullOrEmpty(codiciiva.RiferimentoNormativo))
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[conf].RiferimentoNormativo = codiciiva.RiferimentoNormativo;
                conf = conf + 1;

            }
        }
        #endregion

        #endregion

        #region HELPER

        /// <summary>
        /// Creates and sends a ClasseFE123 invoice for each hotel cash document in the selected
        /// company, date and number range that passes the customer check. A missing annual tax
        /// setting, a false swNatura, or a failed send ends the whole run through return;
        /// ControlloNumeroDocumenti failing only ends the loop.
        /// </summary>
        internal void InvioDocumentiHotel()
        {
            LeggiUtilizzo();

            // Stops before any document is read when the company data check fails.
            if (!ControlloDatiAzienda())
                return;

            CassaHotelProvider cassaprovider = new CassaHotelProvider();
            ObservableCollection<Strutturericettive> listastruttura = cassaprovider.CaricaStrutture();

            // Documents are filtered by company id, the DallaData/AllaData dates and the
            // DalNumero/AlNumero numbers.
            ObservableCollection<Cassa> docch = cassaprovider.GetDocumentiFE(AziendaCorrente.Id, DallaData, AllaData, DalNumero, AlNumero);

            if (docch.Count() != 0)
            {
                foreach (Cassa movimento in docch)
                {
                    foreach(Cassadettaglio riga in movimento.ListaDettaglio)
                    {
                        // Rows whose value and gift amount are both null or zero lose their
                        // quantity and VAT code before the body is built; this changes the loaded
                        // rows in memory.
                        if(Libreria.FunzioniNumeriche.IsNullOrZero(riga.Valore) && Libreria.FunzioniNumeriche.IsNullOrZero(riga.ImportoOmaggio))
                        {
                            riga.Quantita = null;
                            riga.CodiceIva = string.Empty;
                        }
                    }
                    Strutturericettive strutturacorrente;
                    strutturacorrente = listastruttura.Where(x => x.Id == movimento.IdStrutturaRicettiva).FirstOrDefault();

                    // The customer starts as a fresh record over the document holder's anagrafica;
                    // .Value throws if IdAnagraficaIntestatario is null.
                    CliforFE = new ClientiFornitori();
                    CliforFE.IdAnagrafica = movimento.IdAnagraficaIntestatario.Value;
                    CliforFE.DatiAnagrafici = provider.GetAnagrafica(CliforFE.IdAnagrafica);

                    // When the document has a customer id, a ListaClifor entry matching both the
                    // customer id and the holder's anagrafica replaces the fresh record; with no
                    // match the fresh one stays.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(movimento.IdCliente))
                    {
                        var codcf = ListaClifor.Where(x => x.Id == movimento.IdCliente && x.IdAnagrafica == movimento.IdAnagraficaIntestatario).FirstOrDefault();
                        if (codcf != null)
                            CliforFE = codcf;
                    }

                    // With an anagrafica filter set, documents for any other holder are skipped.
                    if(AnagraficaFiltro != null)
                    {
                        if (CliforFE.IdAnagrafica != AnagraficaFiltro.Id)
                            continue;
                    }

                    CodicePA = CliforFE.DatiAnagrafici.FECodiceUfficioPA;
                    EmailPEc = CliforFE.DatiAnagrafici.EmailPec;

                    // The sending office is the sede of the document's structure; First throws
                    // when no sede in ListaSedi matches.
                    SedeFE = ListaSedi.First(x => x.Id == strutturacorrente.IdSede);

                    // DatiFe starts as an empty record and is replaced by the stored one only when
                    // the document has an IdDatiFe, so later reads of DatiFe fields do not meet a
                    // default null here.
                    DatiFe = new Datife();
                    if(!Libreria.FunzioniNumeriche.IsNullOrZero(movimento.IdDatiFe))
                        DatiFe = provider.LeggiDatiFe(movimento.IdDatiFe.Value);

                    // With an auto-invoice code, the PEC address is cleared and the recipient code
                    // is chosen in order: a fixed code for the "AI" or "EI" portal of the year's
                    // setup, then the company's own office code, which wins when set.
                    FEAnno = ListaFEAnno.Where(x => x.IdFE == FE.Id && x.Esercizio == AnnoFE).FirstOrDefault();
                    if (DatiFe != null && !string.IsNullOrEmpty(DatiFe.CodiceAutoFattura))
                    {
                        CodicePA = string.Empty;
                        EmailPEc = string.Empty;
                        
                        if (FEAnno.Portale == "AI")
                            CodicePA = "G4AI1U8";
                        if (FEAnno.Portale == "EI")
                            CodicePA = "RXMENAR";
                        if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.FECodiceUfficioPA))
                            CodicePA = AziendaCorrente.DatiAnagrafici.FECodiceUfficioPA;                            
                    }

                    // Annual data is looked up for the structure's activity and AnnoFE. When
                    // missing, the previous year's record is copied, given the new year, added to
                    // the list and saved, so the next document finds it; without either, the user
                    // is told and the run stops.
                    DatiAnnualiFE = ListaDatiAnnuali.Where(x => x.IdAttivita == strutturacorrente.IdAttivita && x.Anno == AnnoFE).FirstOrDefault();
                    if (DatiAnnualiFE == null)
                    {
                        var datiPrecedenti = ListaDatiAnnuali.Where(x => x.IdAttivita == strutturacorrente.IdAttivita && x.Anno == AnnoFE - 1).FirstOrDefault();
                        if (datiPrecedenti != null)
                        {
                            DatiAnnualiFE = new DatiAnnuali();
                            GestioneDB.CopiaProprieta(datiPrecedenti, DatiAnnualiFE);
                            DatiAnnualiFE.Anno = AnnoFE;
                            ListaDatiAnnuali.Add(DatiAnnualiFE);
                            provider.AggiornaDatiAnnuali(DatiAnnualiFE);
                        }
                        if (DatiAnnualiFE == null)
                        {
                            MessageBox.Show("Impostare il regime fiscale nei dati annuali attività per l'azienda " + AziendaCorrente.DatiAnagrafici.RagionprineVane + " attività " + strutturacorrente.CodiceAttivita.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                            return;
                        }
                    }
                    // An empty fiscal regime stops the whole run, not just this document.
                    if (string.IsNullOrEmpty(DatiAnnualiFE.FERegimeFiscale))
                    {
                        MessageBox.Show("Impostare Regime fiscale su dati annuali attività per l'azienda " + AziendaCorrente.DatiAnagrafici.RagionprineVane + " attività " + strutturacorrente.CodiceAttivita.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }

                    // The stored record for this hotel document, keyed by "H" and its id, decides
                    // whether it is new or already produced.
                    if (CtrClifor("H", movimento.Id))
                    {
                        Tabellafe dh = provider.GetTabellaFe("H", movimento.Id);
                        // In recreate mode only documents that already have a record but no XML
                        // file in FormazioneDirectory are rebuilt; unrecorded documents and those
                        // whose file exists are skipped.
                        if (swRicreaXml && dh == null)
                        {
                            continue;
                        }
                        if (swRicreaXml && dh != null && File.Exists(FormazioneDirectory() + "\\" + dh.NomeFile.Trim() + ".xml"))
                        {
                            continue;
                        }
                        // A new record is created only after ControlloNumeroDocumenti passes; when
                        // it fails the loop ends, and the final log and ControlloNumeroDocumenti5
                        // still run.
                        if (dh == null)
                        {
                            if (!ControlloNumeroDocumenti())
                                break;
                            dh = new Tabellafe();
                            dh.Esercizio = AnnoFE;
                            dh.Provenienza = "H";
                            dh.IdProvenienza = movimento.Id;
                            dh.Utente = InfoGlobali.CodiceUtente;
                            dh.DataDocumento = movimento.DataDocumento;
                            string Sezionale = string.Empty;
                            // The document number is formed from the structure, the hotel number
                            // and its sezionale.
                            dh.NumeroDocumento = LibreriaHotel.VarieHotel.FormaNumeroDocumentoFE(movimento.IdStrutturaRicettiva, movimento.NumeroDocumento, movimento.Sezionale, ref Sezionale);
                            dh.IdAnagrafica = CliforFE.IdAnagrafica;
                            dh.IdAzienda = (short)AziendaCorrente.Id;
                        }

                        // The administration reference is copied on every pass, so a rebuilt
                        // record takes the current DatiFe value.
                        dh.RiferimentoAmministrazione = DatiFe.RiferimentoAmministrativo;
                        ClasseFE123.FatturaElettronicaType fe = new ClasseFE123.FatturaElettronicaType();

                        ImpostaTestata(fe);
                        fe.FatturaElettronicaBody = new FatturazioneElettronica.ClasseFE123.FatturaElettronicaBodyType[1];
                        TestataDocumentoHotel(fe, movimento);
                        // TipoDocumentoFE is read after TestataDocumentoHotel, so that call must
                        // have filled DatiGeneraliDocumento.
                        dh.TipoDocumentoFE = fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento.ToString();

                        CorpoHotel(strutturacorrente, fe, movimento);

                        // When swNatura is false after the body is built, the whole run returns,
                        // skipping the remaining documents, the final log line and
                        // ControlloNumeroDocumenti5.
                        if (!swNatura)
                            return;

                        DocumentiCorrelati(null, movimento, null, fe);

                        PiedeHotel(fe, movimento);

                        TotaliIvaHotel(fe, movimento);
                        // The open item for the document, keyed by id and "H", and a fixed payment
                        // method "MP05" are set before Pagamenti.
                        PartitaApertaFE = new Partite();
                        PartitaApertaFE = Libreria.PartiteAperte.GetPartita(movimento.Id, "H");
                        CondizionePagamentoFE = new Tipipagamenti
                        {
                            FETipoPagamento = "MP05"
                        };
                        Pagamenti(fe);

                        // A failed send stops the run; documents already sent keep their results.
                        if (!InvioFile(fe, dh))
                            return;
                    }
                }
                // Appended once after the loop, including when the loop ended through break.
                ElencoMovimenti += "Fine creazione fatturazione elettronica" + Environment.NewLine;
            }
            else
            {
                ElencoMovimenti += "Nessun documento da elaborare" + Environment.NewLine;
            }

            // Runs after both branches unless an earlier return ended the method.
            ControlloNumeroDocumenti5();
        }

        #endregion

    }
}
