/*
 * Turns warehouse documents in a date range into electronic invoice objects and passes each one to
 * InvioFile. InvioDocumentiMagazzino drives the loop: it filters documents and resolves the
 * customer, destination, deposit, site and yearly data into shared fields such as CliforFE,
 * DestinazioneFE, DatiFe and DocumentoFE. It then calls the header, body, footer, totals and
 * payment builders in a fixed order. CtrVettore and CtrDestinazione check the carrier and
 * destination, and CtrDestinazione may fill the destination's address from the customer and save
 * it. The two TestataDocumentoMagazzino overloads read the shared DatiFe and DocumentoFE fields,
 * so those must be set before either overload runs.
 */
using FatturazioneElettronica.ClasseFE122;
using FatturazioneElettronica.ClasseFE123;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using Libreria;
using static Libreria.PartiteAperte;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaHotel.Model;
using LibreriaPaghe.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;
using ArchiviProvider = LibreriaContabilita.DataAccess.ArchiviProvider;
using Partite = Libreria.PartiteAperte.Partite;
using Datife = LibreriaMagazzino.Model.Datife;
using Deposito = FatturazioneElettronica.Model.Deposito;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        /// <summary>
        /// Builds and sends one electronic invoice for each warehouse document dated between
        /// DallaData and AllaData. Each document must fall in the DalNumero to AlNumero range and
        /// match AnagraficaFiltro when that filter is set. Missing setup data (a deposit, bridator site,
        /// the activity's yearly data, the fiscal regime, or a payment type) stops the whole run
        /// with a message. Problems with the customer, carrier or destination skip only that
        /// document. Progress is appended to ElencoMovimenti.
        /// </summary>
        internal void InvioDocumentiMagazzino()
        {
            // LeggiUtilizzo runs before the company check. If ControlloDatiAzienda fails, the
            // method exits before anything is appended to ElencoMovimenti and before
            // ControlloNumeroDocumenti5 runs.
            LeggiUtilizzo();
            if (!ControlloDatiAzienda())
                return;
            ObservableCollection<Movimentimagazzino> docmag = provider.GetDocumenti(AziendaCorrente.Id, DallaData, AllaData);
            // Count() here is the LINQ extension over the collection. An empty result takes the
            // else branch and only logs that there is nothing to process.
            if (docmag.Count() != 0)
            { 
                foreach (Movimentimagazzino movimento in docmag)
                {
                    if (!string.IsNullOrEmpty(movimento.NumeroDocumento))
                    {
                        // A document number is compared through bridator numeric part only. For
                        // example, if EstraiNumero returns 12 for the stored number and the range
                        // is 10 to 20, the document is kept. Documents with no number skip this
                        // range filter entirely.
                        int iNumeroDocumento = (int)VarieMagazzino.EstraiNumero(movimento.NumeroDocumento);
                        if (iNumeroDocumento < DalNumero || iNumeroDocumento > AlNumero)
                        {
                            continue;
                        }
                    }
                    // A non-empty transport cause id copies its description onto the movement from
                    // ListaCausaliTrasporto. First expects the id to be present in that list.
                    if(!FunzioniNumeriche.IsNullOrZero(movimento.IdCausaleTrasporto))
                        movimento.DescrizioneTrasporto = ListaCausaliTrasporto.First(x => x.Id == movimento.IdCausaleTrasporto).Descrizione;

                    // CliforFE is a shared field. CtrDestinazione and the new Tabellafe record
                    // below read it, so it must be set before they run for the same movement.
                    CliforFE = ListaClifor.First(x => x.Id == movimento.IdClifor);
                    // When a filter registry entry is chosen, any document whose customer points
                    // to a different IdAnagrafica is skipped.
                    if (AnagraficaFiltro != null) {
                        if (CliforFE.IdAnagrafica != AnagraficaFiltro.Id)
                            continue;
                    }
                    // The customer's PA office code and PEC address are the defaults. The
                    // destination can override them below, and the self-invoicing rule can replace
                    // the code.
                    CodicePA = CliforFE.DatiAnagrafici.FECodiceUfficioPA;
                    EmailPEc = CliforFE.DatiAnagrafici.EmailPec;
                    FEAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == AnnoFE);
                    // For a customer flagged swAutofattura, CodicePA is replaced by a fixed code
                    // that depends on the Portale value of the current year's FE settings. FEAnno
                    // is looked up by FE.Id and AnnoFE.
                    if (CliforFE.swAutofattura == true && FEAnno.Portale == "AI") CodicePA = "G4AI1U8";
                    if (CliforFE.swAutofattura == true && FEAnno.Portale == "EI") CodicePA = "RXMENAR";

                    // The field is reset on every pass so that a previous document's destination
                    // never carries over to a document without one.
                    DestinazioneFE = null;
                    if (!FunzioniNumeriche.IsNullOrZero(movimento.IdDestinazione))
                    {
                        DestinazioneFE = ListaDestinazioni.First(x => x.Id == movimento.IdDestinazione);
                        // A destination's own PA code or PEC overrides the customer's only when it
                        // is non-empty. Empty values leave the customer's values in place.
                        if (!string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.FECodiceUfficioPA))
                            CodicePA = DestinazioneFE.DatiAnagrafici.FECodiceUfficioPA;
                        if (!string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.EmailPec))
                            EmailPEc = DestinazioneFE.DatiAnagrafici.EmailPec;
                    }
                    // A destination whose name is "idem" (any case, surrounding spaces ignored) is
                    // dropped. Any PA code or PEC it supplied above stays in CodicePA and
                    // EmailPEc, because those were assigned first.
                    if (DestinazioneFE != null && !String.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.RagionprineVane) && DestinazioneFE.DatiAnagrafici.RagionprineVane.ToLower().Trim() == "idem")
                      DestinazioneFE = null;
                    // The company's first deposit is the fallback. A deposit id on the movement
                    // replaces it, so the null check only fires when the movement has no deposit
                    // and the company has none either.
                    Deposito deposito = ListaDepositi.FirstOrDefault(x => x.IdAziende == movimento.IdAzienda);
                    if (!FunzioniNumeriche.IsNullOrZero(movimento.IdDeposito))
                        deposito = ListaDepositi.First(x => x.Id == movimento.IdDeposito);
                    // Unlike the customer checks further down, a missing deposit stops the whole
                    // run rather than skipping this document.
                    if(deposito == null)
                    {
                        MessageBox.Show("Creare almeno un deposito ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                        return;
                    }
                    SedeFE = ListaSedi.FirstOrDefault(x => x.Id == deposito.IdSede);
                    if (SedeFE == null)
                    {
                        MessageBox.Show("Impostare la sede su deposito " + deposito.Descrizione, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                        return;
                    }
                    // DatiFe starts as an empty Datife for each document, so
                    // TestataDocumentoMagazzino sees empty values instead of the previous
                    // document's data when the movement has no IdDatiFe.
                    DatiFe = new Datife();
                    if(!FunzioniNumeriche.IsNullOrZero(movimento.IdDatiFe))
                        DatiFe = provider.LeggiDatiFe((int)movimento.IdDatiFe);
                    // Yearly data is matched on the deposit's activity, not the company, together
                    // with AnnoFE.
                    DatiAnnualiFE = ListaDatiAnnuali.FirstOrDefault(x => x.IdAttivita == deposito.IdAziendeAttivita && x.Anno == AnnoFE);
                    if (DatiAnnualiFE == null)
                    {
                        MessageBox.Show("Impostare il nuovo anno sull'attività " + AziendaCorrente.DatiAnagrafici.RagionprineVane, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                        return;
                    }
                    if (string.IsNullOrEmpty(DatiAnnualiFE.FERegimeFiscale))
                    {
                        MessageBox.Show("Impostare Regime fiscale su dati annuali attività per l'azienda " + AziendaCorrente.DatiAnagrafici.RagionprineVane, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                        return;
                    }
                    // Failing the customer, carrier or destination checks skips only this
                    // movement. Each check shows its own message.
                    if (!CtrClifor("M", movimento.Id ))
                        continue;
                    if (!CtrVettore(movimento.IdVettore))
                        continue;
                    if (!CtrDestinazione(movimento))
                        continue;

                    // Existing records are looked up by origin "M" and the movement id. New
                    // records below are created with those same two values.
                    Tabellafe tabella = provider.GetTabellaFe("M", movimento.Id); 
                    // In regenerate mode, only movements that already have a record but whose XML
                    // file is missing from FormazioneDirectory get rebuilt. Movements with no
                    // record, or with a file already there, are skipped.
                    if (swRicreaXml && tabella == null)
                    {
                        continue;
                    }
                    if (swRicreaXml && tabella != null && File.Exists(FormazioneDirectory() + @"\" + tabella.NomeFile.Trim() + ".xml"))
                    {
                        continue;
                    }
                    // Outside regenerate mode, an existing record is reused as it is, and a new
                    // one is made only when none exists.
                    if (tabella == null)
                    {
                        // ControlloNumeroDocumenti failing uses break, not return. The loop ends,
                        // but the closing message is still appended and ControlloNumeroDocumenti5
                        // still runs.
                        if (!ControlloNumeroDocumenti())
                            break;
                        tabella = new Tabellafe();
                        tabella.Esercizio = AnnoFE;
                        tabella.Provenienza = "M";
                        tabella.IdProvenienza = movimento.Id;
                        tabella.Utente = InfoGlobali.CodiceUtente;
                        tabella.DataDocumento = movimento.DataDocumento;
                        tabella.NumeroDocumento = movimento.NumeroDocumento;
                        tabella.IdAnagrafica = CliforFE.IdAnagrafica;
                        tabella.IdAzienda = movimento.IdAzienda;
                        tabella.IdPrimanota = movimento.IdPrimaNota;
                    }
                    // The administrative reference is copied on every pass, so reused records also
                    // pick up the current DatiFe value.
                    tabella.RiferimentoAmministrazione = DatiFe.RiferimentoAmministrativo; 

                    // fe has the ClasseFE123 type, so overload resolution sends it to the
                    // ClasseFE123 version of TestataDocumentoMagazzino.
                    ClasseFE123.FatturaElettronicaType fe = new ClasseFE123.FatturaElettronicaType();
                    ImpostaTestata(fe);
                    // The body array has exactly one element. TestataDocumentoMagazzino creates
                    // element 0, and later steps such as Certificazione read
                    // FatturaElettronicaBody[0], so the header step must come first.
                    fe.FatturaElettronicaBody = new ClasseFE123.FatturaElettronicaBodyType[1];
                    DocumentoFE = ListaDocmag.First(x => x.Id == movimento.IdDocumentiMagazzino);

                    // The movement's articles are read before CalcoloRitenutaAcconto is called on
                    // the same movement, using the document type's TipoRichiesta and
                    // TipoDocumentoStampa.
                    MovimentiMagazzino.LetturaArticoli(movimento);
                    CertificazioneFE = MovimentiMagazzino.CalcoloRitenutaAcconto(movimento, DocumentoFE.TipoRichiesta, DocumentoFE.TipoDocumentoStampa);

                    // When the document type has no registration causale, both the causale and
                    // SezionaleContabileFE stay as empty new objects. Otherwise the sales ("V")
                    // sezionale is taken from the causale's SezionaleIVA.
                    Causalicontabili causale = new Causalicontabili();
                    SezionaleContabileFE = new Sezionaliiva();
                    if (!FunzioniNumeriche.IsNullOrZero(DocumentoFE.CausaleRegistrazioneDocumento))
                    {
                        causale = ArchiviProvider.GetCausaleContabile((int)DocumentoFE.CausaleRegistrazioneDocumento);
                        SezionaleContabileFE = ArchiviProvider.GetSezionaleContabile((int)causale.SezionaleIVA, "V");
                    }
                    PartitaApertaFE = new Partite();
                    // The open item is fetched by the movement id with origin "M", the same key
                    // pair used for the Tabellafe lookup.
                    PartitaApertaFE = PartiteAperte.GetPartita(movimento.Id, "M");
                    // A payment code with no match leaves CondizionePagamentoFE null and
                    // processing continues. A match whose FETipoPagamento is empty stops the whole
                    // run.
                    CondizionePagamentoFE = ListaTipiPagamento.FirstOrDefault(x => x.Codice == movimento.CodicePagamento);
                    if (CondizionePagamentoFE != null && string.IsNullOrEmpty(CondizionePagamentoFE.FETipoPagamento))
                    {
                        MessageBox.Show("Impostare tipo pagamento sul codice " + CondizionePagamentoFE.Descrizione, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                        return;
                    }
                    tabella.TipoDocumentoFE = DocumentoFE.FETipoDocumento; 
                    TestataDocumentoMagazzino(fe, movimento);
                    CorpoMagazzino(fe, movimento);

                    // When swNatura is false after the body is built, the method returns at once.
                    // No later document is processed, and neither the closing message nor
                    // ControlloNumeroDocumenti5 runs.
                    if (!swNatura)
                        return;

                    // No cash record or fee note applies to warehouse documents, so both are
                    // passed as typed nulls to pick the intended DocumentiCorrelati overload.
                    DocumentiCorrelati(movimento, (Cassa)null, (Parcella)null, fe);
                    Certificazione(fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento);
                    PiedeMagazzino(fe, movimento);
                    TotaliIvaMagazzino(fe, movimento);
                    Pagamenti(fe);
                    // A failed send stops the run, so later documents in the range are not sent.
                    if (!InvioFile(fe, tabella))
                        return;
                }
                ElencoMovimenti = ElencoMovimenti + "Fine creazione fatturazione elettronica" + System.Environment.NewLine;
            }
            else
            {
                ElencoMovimenti = ElencoMovimenti + "Nessun documento da elaborare" + System.Environment.NewLine;
            }
            // Runs after both the processed and the empty branch, but not after any early return
            // inside the loop.
            ControlloNumeroDocumenti5();
        }

        /// <summary>
        /// A null or zero carrier id passes without checks. Otherwise the carrier must be in
        /// ListaVettori.
        /// </summary>
        private bool CtrVettore(int? id)
        {
            if (!FunzioniNumeriche.IsNullOrZero(id))
            {
                Vettori vettore = ListaVettori.First(x => x.Id == id);
                // Either a VAT number or a fiscal code is enough. Only when both are empty does
                // the carrier fail.
                if (string.IsNullOrEmpty(vettore.DatiAnagrafici.PartitaIva) &&
                    string.IsNullOrEmpty(vettore.DatiAnagrafici.CodiceFiscale))
                {
                    MessageBoxResult msg = MessageBox.Show("Al vettore " + vettore.DatiAnagrafici.RagionprineVane +
                        " manca il partita IVA/codice fiscale.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                        MessageBoxImage.Stop);
                    return false;
                }
                if (string.IsNullOrEmpty(vettore.DatiAnagrafici.ComuneLegale))
                {
                    MessageBoxResult msg = MessageBox.Show("Al vettore " + vettore.DatiAnagrafici.RagionprineVane +
                        " manca il codice comune/nazione.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                        MessageBoxImage.Stop);
                    return false;
                }
                // Surname and name are required only for natural persons, and surname is checked
                // before name. Checks stop at the first missing field, so the user sees one
                // message per run.
                if (GestioneAnagrafica.Varie.PersonaFisica(vettore.DatiAnagrafici.TipoSoggetto))
                {
                    if (string.IsNullOrEmpty(vettore.DatiAnagrafici.Cognome))
                    {
                        MessageBoxResult msg = MessageBox.Show("Al vettore " + vettore.DatiAnagrafici.RagionprineVane +
                            " manca il cognome.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                            MessageBoxImage.Stop);
                        return false;
                    }
                    else if (string.IsNullOrEmpty(vettore.DatiAnagrafici.Nome))
                    {
                        MessageBoxResult msg = MessageBox.Show("Al vettore " + vettore.DatiAnagrafici.RagionprineVane +
                            " manca il nome.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                            MessageBoxImage.Stop);
                        return false;
                    }
                }
                if (string.IsNullOrEmpty(vettore.DatiAnagrafici.Indirizzo))
                {
                    MessageBoxResult msg = MessageBox.Show("Al vettore " + vettore.DatiAnagrafici.RagionprineVane +
                        " manca l' indirizzo.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                        MessageBoxImage.Stop);
                    return false;
                }
            }
            return true;
        }

        private bool CtrDestinazione(Movimentimagazzino movimento)
        {
            // The destination check only applies when the warehouse setting swDestinazioniFE is
            // true. Null counts as off.
            if (DGMagazzino.swDestinazioniFE == null || DGMagazzino.swDestinazioniFE == false)
                return true;
            // DestinazioneFE may be null here, either because there is no destination or because
            // it was dropped as "idem" in the caller. In both cases the check passes.
            if (DestinazioneFE != null)
            {
                // An address of "idem" means "same as customer". The street fields are always
                // copied, but CAP and the municipality group are filled only where the
                // destination's own value is empty, and the result is saved. For example,
                // Indirizzo "Idem " with an empty Cap takes the customer's address and CAP.
                if (!string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.Indirizzo) && DestinazioneFE.DatiAnagrafici.Indirizzo.Trim().ToLower() == "idem")
                {
                    DestinazioneFE.DatiAnagrafici.Indirizzo = CliforFE.DatiAnagrafici.Indirizzo;
                    DestinazioneFE.DatiAnagrafici.TipologiaIndirizzoLegale = CliforFE.DatiAnagrafici.TipologiaIndirizzoLegale;
                    DestinazioneFE.DatiAnagrafici.IndirizzoLegale = CliforFE.DatiAnagrafici.IndirizzoLegale;
                    DestinazioneFE.DatiAnagrafici.NumeroCivicoLegale = CliforFE.DatiAnagrafici.NumeroCivicoLegale;
                    if (string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.Cap)) DestinazioneFE.DatiAnagrafici.Cap = CliforFE.DatiAnagrafici.Cap;
                    if (string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.ComuneLegale))
                    {
                        DestinazioneFE.DatiAnagrafici.ComuneLegale = CliforFE.DatiAnagrafici.ComuneLegale;
                        DestinazioneFE.DatiAnagrafici.Localita = CliforFE.DatiAnagrafici.Localita;
                        DestinazioneFE.DatiAnagrafici.CodiceAuto = CliforFE.DatiAnagrafici.CodiceAuto;
                        DestinazioneFE.DatiAnagrafici.CodiceIso2 = CliforFE.DatiAnagrafici.CodiceIso2;
                    }
                    provider.AggiornaDestinazione(DestinazioneFE);
                }
                // If address, CAP or municipality are still empty (even after the idem copy, if
                // the customer also lacks them), the user is asked. The default answer No skips
                // the document.
                if (string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.Indirizzo) ||
                    string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.Cap) ||
                        string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.ComuneLegale))
                {
                    if (MessageBox.Show("Manca indirizzo/localita alla destinazione. Sostituisco con dati cliente? " + DestinazioneFE.DatiAnagrafici.RagionprineVane + " cliente " +
                        CliforFE.DatiAnagrafici.RagionprineVane, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Stop, MessageBoxResult.No) == MessageBoxResult.No)
                        return false;
                    // Each group is filled only when it is empty, so any values the destination
                    // already has are kept before saving.
                    if (string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.Indirizzo))
                    {
                        DestinazioneFE.DatiAnagrafici.Indirizzo = CliforFE.DatiAnagrafici.Indirizzo;
                        DestinazioneFE.DatiAnagrafici.TipologiaIndirizzoLegale = CliforFE.DatiAnagrafici.TipologiaIndirizzoLegale;
                        DestinazioneFE.DatiAnagrafici.IndirizzoLegale = CliforFE.DatiAnagrafici.IndirizzoLegale;
                        DestinazioneFE.DatiAnagrafici.NumeroCivicoLegale = CliforFE.DatiAnagrafici.NumeroCivicoLegale;
                    }
                    if (string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.Cap)) DestinazioneFE.DatiAnagrafici.Cap = CliforFE.DatiAnagrafici.Cap;
                    if (string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.ComuneLegale))
                    {
                        DestinazioneFE.DatiAnagrafici.ComuneLegale = CliforFE.DatiAnagrafici.ComuneLegale;
                        DestinazioneFE.DatiAnagrafici.Localita = CliforFE.DatiAnagrafici.Localita;
                        DestinazioneFE.DatiAnagrafici.CodiceAuto = CliforFE.DatiAnagrafici.CodiceAuto;
                        DestinazioneFE.DatiAnagrafici.CodiceIso2 = CliforFE.DatiAnagrafici.CodiceIso2;
                    }
                    provider.AggiornaDestinazione(DestinazioneFE);
                }
            }
            return true;
        }

        private void TestataDocumentoMagazzino(ClasseFE122.FatturaElettronicaType fe, Movimentimagazzino movimento)
        {
            // Creates the single body element and its general data, overwriting whatever slot 0
            // held before.
            fe.FatturaElettronicaBody[0] = new ClasseFE122.FatturaElettronicaBodyType();
            fe.FatturaElettronicaBody[0].DatiGenerali = new ClasseFE122.DatiGeneraliType();
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento = new ClasseFE122.DatiGeneraliDocumentoType();
            // Enum.Parse needs FETipoDocumento to match an enum member name exactly
            // (case-sensitive). Any other string throws ArgumentException.
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento = (ClasseFE122.TipoDocumentoType)Enum.Parse(typeof(ClasseFE122.TipoDocumentoType), DocumentoFE.FETipoDocumento);
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Divisa = "EUR";
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data = movimento.DataDocumento;
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero = movimento.NumeroDocumento;

            // Stamp data is written only for a non-null, non-zero amount. ImportoBolloSpecified
            // must be set for XmlSerializer to emit the amount.
            if (!FunzioniNumeriche.IsNullOrZero(DatiFe.ImportoBollo))
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo = new ClasseFE122.DatiBolloType();
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.BolloVirtuale = ClasseFE122.BolloVirtualeType.SI;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.ImportoBollo = (decimal)DatiFe.ImportoBollo;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.ImportoBolloSpecified = true;
            }
            // Art73 is written only when swArt73 is true. Null and false both leave it out.
            if (DatiFe.swArt73 == true)
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Art73 = ClasseFE122.Art73Type.SI;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Art73Specified = true;
            }
            // The SAL phase becomes its integer text, for example 3 gives "3".
            if(!FunzioniNumeriche.IsNullOrZero(DatiFe.RiferimentoSal))
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL = new ClasseFE122.DatiSALType[1];
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL[0] = new ClasseFE122.DatiSALType();
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL[0].RiferimentoFase = ((int)DatiFe.RiferimentoSal).ToString();
            }
            // The main invoice reference needs both a date and a number. Either one alone is
            // ignored.
            if (!FunzioniNumeriche.IsNullOrZero(DatiFe.DataFatturaPrincipale) && !string.IsNullOrEmpty(DatiFe.NumeroFatturaPrincipale))
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale = new ClasseFE122.FatturaPrincipaleType();
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale.DataFatturaPrincipale = (DateTime)DatiFe.DataFatturaPrincipale;
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale.NumeroFatturaPrincipale = DatiFe.NumeroFatturaPrincipale;
            }
        }

        /// <summary>
        /// Same steps as the ClasseFE122 overload, built with ClasseFE123 types. This is the
        /// overload InvioDocumentiMagazzino reaches, because its fe is a ClasseFE123 object.
        /// </summary>
        private void TestataDocumentoMagazzino(ClasseFE123.FatturaElettronicaType fe, Movimentimagazzino movimento)
        {
            fe.FatturaElettronicaBody[0] = new ClasseFE123.FatturaElettronicaBodyType();
            fe.FatturaElettronicaBody[0].DatiGenerali = new ClasseFE123.DatiGeneraliType();
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento = new ClasseFE123.DatiGeneraliDocumentoType();
            // As in the other overload, an unknown FETipoDocumento string makes Enum.Parse throw.
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento = (ClasseFE123.TipoDocumentoType)Enum.Parse(typeof(ClasseFE123.TipoDocumentoType), DocumentoFE.FETipoDocumento);
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Divisa = "EUR";
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data = movimento.DataDocumento;
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero = movimento.NumeroDocumento;

            // The Specified flags on stamp amount and Art73 control whether XmlSerializer writes
            // those optional values.
            if (!FunzioniNumeriche.IsNullOrZero(DatiFe.ImportoBollo))
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo = new ClasseFE123.DatiBolloType();
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.BolloVirtuale = ClasseFE123.BolloVirtualeType.SI;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.ImportoBollo = (decimal)DatiFe.ImportoBollo;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.ImportoBolloSpecified = true;
            }
            if (DatiFe.swArt73 == true)
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Art73 = ClasseFE123.Art73Type.SI;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Art73Specified = true;
            }
            if (!FunzioniNumeriche.IsNullOrZero(DatiFe.RiferimentoSal))
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL = new ClasseFE123.DatiSALType[1];
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL[0] = new ClasseFE123.DatiSALType();
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL[0].RiferimentoFase = ((int)DatiFe.RiferimentoSal).ToString();
            }
            // Requires both the main invoice date and number, as in the ClasseFE122 overload.
            if (!FunzioniNumeriche.IsNullOrZero(DatiFe.DataFatturaPrincipale) && !string.IsNullOrEmpty(DatiFe.NumeroFatturaPrincipale))
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale = new ClasseFE123.FatturaPrincipaleType();
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale.DataFatturaPrincipale = (DateTime)DatiFe.DataFatturaPrincipale;
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale.NumeroFatturaPrincipale = DatiFe.NumeroFatturaPrincipale;
            }
        }
    }
}
