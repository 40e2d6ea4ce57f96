/*
 * Builds the body of an electronic invoice from a Parcella, with one overload of each step for the
 * ClasseFE122 and ClasseFE123 schema classes. The two overloads of each pair differ only in those
 * types and in the ClasseFE123 header also setting Divisa. TestataDocumentoParcellazione replaces
 * element 0 of FatturaElettronicaBody with a fresh body, so it has to run before the other steps,
 * which all write into that same element. CorpoParcellazione turns the detail lines into
 * DettaglioLinee, PiedeParcellazione sets the document total and the Causale lines, and
 * TotaliIvaParcellazione writes one DatiRiepilogo per VAT code. Shared state comes from the fields
 * DatiFe, CliforFE and DatiAnnualiFE and from movimento.ListaDettaglio, which CorpoParcellazione
 * extends and edits in place.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

using Libreria;
using Controlli;

using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using GestioneAnagrafica;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using LibreriaPaghe.Model;
using GestioneAnagrafica.Model;
using ArchiviProvider = LibreriaContabilita.DataAccess.ArchiviProvider;
using Anagraficadati770 = GestioneAnagrafica.Model.Anagraficadati770;

namespace FatturazioneElettronica.VVModel
{
    /// <summary>
    /// Primi metodi per parcellare
    /// </summary>
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {

        /// <summary>
        /// Fills the ClasseFE122 header. The FatturaElettronicaBody array must already exist with
        /// at least one slot, because only element 0 is replaced. Anything stored earlier in that
        /// element, such as DatiCassaPrevidenziale, is lost, so the steps that fill the body must
        /// come after this call.
        /// </summary>
        private void TestataDocumentoParcellazione(ClasseFE122.FatturaElettronicaType fe, Parcella movimento)
        {
            // Inizializzo il body
            fe.FatturaElettronicaBody[0] = new ClasseFE122.FatturaElettronicaBodyType();

            // DatiGenerali
            fe.FatturaElettronicaBody[0].DatiGenerali = new ClasseFE122.DatiGeneraliType();

            // DatiGeneraliDocumento
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento = new ClasseFE122.DatiGeneraliDocumentoType();
            // TD01 is the default. The next statement overrides it only when
            // InfoGlobali.LicenzaUso is "21" or Debug is set, and TipoDocumentoParcella is not
            // empty. Enum.Parse needs the exact name of a TipoDocumentoType member and throws
            // ArgumentException on any other text.
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento = ClasseFE122.TipoDocumentoType.TD01; // Fattura

            // Per debug: permetto di cambiare il tipo fattura
            if ((InfoGlobali.LicenzaUso == "21" || Debug) && !string.IsNullOrEmpty(TipoDocumentoParcella))
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento = (ClasseFE122.TipoDocumentoType)Enum.Parse(typeof(ClasseFE122.TipoDocumentoType), TipoDocumentoParcella);

            // DataFattura is nullable, and .Value throws InvalidOperationException when the
            // invoice has no date, so a Parcella must be dated before export. CorpoParcellazione
            // later reads this Data to choose the Natura of lines whose amount is zero.
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data = movimento.DataFattura.Value;
            // NumeroFattura goes in as its plain ToString text, with no prefix or padding added
            // here.
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero = movimento.NumeroFattura.ToString();
          
            // Fattura con bollo
            if (!DatiFe.ImportoBollo.IsNullOrZero())
            {
                // Documento con bollo nel rigo
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo = new ClasseFE122.DatiBolloType();
                // The stamp block exists only for a non-null, non-zero ImportoBollo.
                // ImportoBolloSpecified must be set together with the amount, or the serializer
                // leaves ImportoBollo out of the XML.
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.BolloVirtuale = ClasseFE122.BolloVirtualeType.SI;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.ImportoBollo = DatiFe.ImportoBollo.Value;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.ImportoBolloSpecified = true;
            }

            // Attivita artigiane o commercianti
            if (DatiFe.swArt73.GetValueOrDefault())
            {
                // Art73 is emitted only when swArt73 is true; null counts as false through
                // GetValueOrDefault. Art73Specified must be true for the element to be written at
                // all.
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Art73 = ClasseFE122.Art73Type.SI;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Art73Specified = true;
            }

            // Riferimento fase sal
            if(!DatiFe.RiferimentoSal.IsNullOrZero())
            {
                // A single DatiSAL entry is written, holding the numeric RiferimentoSal as text. A
                // null or zero reference leaves DatiSAL null.
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL = new ClasseFE122.DatiSALType[1];
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL[0] = new ClasseFE122.DatiSALType();
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL[0].RiferimentoFase = DatiFe.RiferimentoSal.Value.ToString();
            }

            // Fattura d'acconto
            if(!DatiFe.DataFatturaPrincipale.IsNullOrZero() && !string.IsNullOrEmpty(DatiFe.NumeroFatturaPrincipale))
            {
                // FatturaPrincipale is filled only when both the main invoice date and number are
                // present. With just one of the two, the whole block is left out.
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale = new ClasseFE122.FatturaPrincipaleType();
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale.DataFatturaPrincipale = DatiFe.DataFatturaPrincipale.Value;
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale.NumeroFatturaPrincipale = DatiFe.NumeroFatturaPrincipale;
            }
        }

        /// <summary>
        /// Same steps and the same precondition on FatturaElettronicaBody[0] as the ClasseFE122
        /// overload, on the ClasseFE123 types.
        /// </summary>
        private void TestataDocumentoParcellazione(ClasseFE123.FatturaElettronicaType fe, Parcella movimento)
        {
            // Inizializzo il body
            fe.FatturaElettronicaBody[0] = new ClasseFE123.FatturaElettronicaBodyType();

            // DatiGenerali
            fe.FatturaElettronicaBody[0].DatiGenerali = new ClasseFE123.DatiGeneraliType();

            // DatiGeneraliDocumento
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento = new ClasseFE123.DatiGeneraliDocumentoType();
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento = ClasseFE123.TipoDocumentoType.TD01; // Fattura

            // Per debug: permetto di cambiare il tipo fattura
            if ((InfoGlobali.LicenzaUso == "21" || Debug) && !string.IsNullOrEmpty(TipoDocumentoParcella))
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento = (ClasseFE123.TipoDocumentoType)Enum.Parse(typeof(ClasseFE123.TipoDocumentoType), TipoDocumentoParcella);          

            // The currency is always written as "EUR". The ClasseFE122 overload leaves Divisa
            // unset.
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Divisa = "EUR";
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data = movimento.DataFattura.Value;
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero = movimento.NumeroFattura.ToString();

            // Fattura con bollo
            if (!DatiFe.ImportoBollo.IsNullOrZero())
            {
                // Documento con bollo nel rigo
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo = new ClasseFE123.DatiBolloType();
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.BolloVirtuale = ClasseFE123.BolloVirtualeType.SI;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.ImportoBollo = DatiFe.ImportoBollo.Value;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiBollo.ImportoBolloSpecified = true;
            }

            // Attivita artigiane o commercianti
            if (DatiFe.swArt73.GetValueOrDefault())
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Art73 = ClasseFE123.Art73Type.SI;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Art73Specified = true;
            }

            // Riferimento fase sal
            if (!DatiFe.RiferimentoSal.IsNullOrZero())
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL = new ClasseFE123.DatiSALType[1];
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL[0] = new ClasseFE123.DatiSALType();
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiSAL[0].RiferimentoFase = DatiFe.RiferimentoSal.Value.ToString();
            }

            // Fattura d'acconto
            if (!DatiFe.DataFatturaPrincipale.IsNullOrZero() && !string.IsNullOrEmpty(DatiFe.NumeroFatturaPrincipale))
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale = new ClasseFE123.FatturaPrincipaleType();
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale.DataFatturaPrincipale = DatiFe.DataFatturaPrincipale.Value;
                fe.FatturaElettronicaBody[0].DatiGenerali.FatturaPrincipale.NumeroFatturaPrincipale = DatiFe.NumeroFatturaPrincipale;
            }
        }

        /// <summary>
        /// Writes one DettaglioLinee entry per detail line of movimento. The Spese studio line is
        /// appended to movimento.ListaDettaglio itself, and empty CodiceIva values are filled in on
        /// the rows themselves, so any later reader of that list sees the extra line and the chosen
        /// codes. The header Data must already have been set by TestataDocumentoParcellazione.
        /// </summary>
        private void CorpoParcellazione(Anagraficadati770 dati770, ClasseFE122.FatturaElettronicaType fe, Parcella movimento)
        {
            int nRighe = movimento.ListaDettaglio.Count();
            // Verifico se aggiungere il rigo delle spese studio
            if (!movimento.SpeseStudio.IsNullOrZero())
            {
                nRighe += 1;

                // Aggiungo un rigo virtuale        
                Movimentiparcellazione rigo = new Movimentiparcellazione();
                // The extra line has quantity 1, the SpeseStudio amount as value and
                // dati770.IdCodiciIva as code. That is the same code the default branch of the
                // switch below would give it.
                rigo.Descrizione = "Spese studio Art. 23";
                rigo.Quantita = 1;
                rigo.Valore = movimento.SpeseStudio;
                rigo.CodiceIva = dati770.IdCodiciIva;

                // The appended row stays in movimento.ListaDettaglio after this method returns.
                movimento.ListaDettaglio.Add(rigo);
            }

            // The array is sized after the possible append, so it has exactly one slot for each
            // line the loop below visits.
            int nRigheSpAnticipate = movimento.ListaDettaglio.Count();

            // Ora so quante righe il corpo
            fe.FatturaElettronicaBody[0].DatiBeniServizi = new ClasseFE122.DatiBeniServiziType();
            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee = new ClasseFE122.DettaglioLineeType[nRigheSpAnticipate];

            // i is both the array index and, plus one, the 1-based NumeroLinea.
            int i = 0;
            foreach (Movimentiparcellazione rigo in movimento.ListaDettaglio)
            {
                int numero = i + 1;

                // Per poterle portare in fattura elettronica
                decimal qta = 1.00M;
                decimal importo = 0;

                // There are two ways of carrying quantity. When LicenzaUsoFE is not "21", Quantita
                // is kept and Valore is the unit price, with a null or zero quantity treated as 1.
                // When it is "21", the quantity is folded into the price and qta stays 1. For
                // Quantita 3 and Valore 10, the first gives 3 × 10 = 30 and the second 1 × 30 =
                // 30, so PrezzoTotale is the same either way.
                if (LicenzaUsoFE != "21")
                {
                    if (!rigo.Quantita.IsNullOrZero()) qta = rigo.Quantita;
                    importo = rigo.Valore.ToDecimal();
                }
                else
                    importo = (((decimal)rigo.Quantita)*rigo.Valore).ToDecimal();

                Codiciiva codiva = ArchiviProvider.GetCodiciIva(rigo.CodiceIva);

                // Se l'importo e a zero, sbianco la qta
                if (importo == 0) qta = 0.00M;

                // Devo scegliere il codice iva
                if (string.IsNullOrEmpty(rigo.CodiceIva))
                {
                    // Only lines without a code get one here. Type "A" lines take
                    // CodiciIvaSpeseAnticipate and all other lines take IdCodiciIva; an empty
                    // value in dati770 leaves the line without a code. The assignment changes the
                    // row in movimento.ListaDettaglio, which is what TotaliIvaParcellazione groups
                    // by.
                    switch (rigo.TipoServizioParcellazione)
                    {
                        // Spese anticipate
                        case "A": 
                            if (!string.IsNullOrEmpty(dati770.CodiciIvaSpeseAnticipate))
                                rigo.CodiceIva = dati770.CodiciIvaSpeseAnticipate;
                            break;
                        default:
                            if (!string.IsNullOrEmpty(dati770.IdCodiciIva)) rigo.CodiceIva = dati770.IdCodiciIva;
                            break;
                    }
                }

                // Valorizzo il dettaglio delle linee
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i] = new ClasseFE122.DettaglioLineeType();
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].NumeroLinea = numero.ToString(); // Incrementale
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].Descrizione = ctrDescrizione(rigo.Descrizione);
                // qta was forced to 0 above when importo is 0, so a zero line shows quantity 0,
                // unit price 0 and total 0. QuantitaSpecified is set for every line, so Quantita
                // is always emitted.
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].Quantita = ImpostaValore(qta);
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].QuantitaSpecified = true;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].PrezzoUnitario = ImpostaValore(importo);
                // PrezzoTotale is computed again from qta and importo, not read from the row.
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].PrezzoTotale = ImpostaValore(qta * importo);

                // A line that still has no code after the fallback gets AliquotaIVA 0. Otherwise
                // the line and its code are handed to CodiceIvaRigo.
                if (!string.IsNullOrEmpty(rigo.CodiceIva))
                    CodiceIvaRigo(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i], rigo.CodiceIva);
                else
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].AliquotaIVA = 0.00M;

                // Se ho importi a zero per qualsiasi motivo sbianco altri campi
                if (importo == 0)
                {
                    // Every zero-amount line gets a Natura, whatever its code: N2 for documents
                    // dated before a fixed cut-off and N22 from that day on. The test reads the
                    // Data written by TestataDocumentoParcellazione, so that method must have run
                    // first.
                    if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data < new DateTime(2020, 10, 01))
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].Natura = ClasseFE122.NaturaType.N2;
                    else
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].Natura = ClasseFE122.NaturaType.N22;

                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].NaturaSpecified = true;
                }

                // Called for every line with the invoice date and two nulls. As in the header,
                // DataFattura.Value throws if the date is missing.
                AltriDatiMagazzino(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i],
                                    movimento.DataFattura.Value, null, null);

                // Incremento
                i++;
            }
        }

        /// <summary>
        /// Same logic as the ClasseFE122 overload, including the append to movimento.ListaDettaglio
        /// and the in-place code fallback, on the ClasseFE123 line types.
        /// </summary>
        private void CorpoParcellazione(Anagraficadati770 dati770, ClasseFE123.FatturaElettronicaType fe, Parcella movimento)
        {
            int nRighe = movimento.ListaDettaglio.Count();
            // Verifico se aggiungere il rigo delle spese studio
            if (!movimento.SpeseStudio.IsNullOrZero())
            {
                nRighe += 1;

                // Aggiungo un rigo virtuale        
                Movimentiparcellazione rigo = new Movimentiparcellazione();
                rigo.Descrizione = "Spese studio Art. 23";
                rigo.Quantita = 1;
                rigo.Valore = movimento.SpeseStudio;
                rigo.CodiceIva = dati770.IdCodiciIva;

                movimento.ListaDettaglio.Add(rigo);
            }

            int nRigheSpAnticipate = movimento.ListaDettaglio.Count();

            // Ora so quante righe il corpo
            fe.FatturaElettronicaBody[0].DatiBeniServizi = new ClasseFE123.DatiBeniServiziType();
            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee = new ClasseFE123.DettaglioLineeType[nRigheSpAnticipate];

            int i = 0;
            foreach (Movimentiparcellazione rigo in movimento.ListaDettaglio)
            {
                int numero = i + 1;

                // Per poterle portare in fattura elettronica
                decimal qta = 1.00M;
                decimal importo = 0;

                // Same quantity handling as the ClasseFE122 overload: the "21" value of
                // LicenzaUsoFE folds the quantity into the unit price.
                if (LicenzaUsoFE != "21")
                {
                    if (!rigo.Quantita.IsNullOrZero()) qta = rigo.Quantita;
                    importo = rigo.Valore.ToDecimal();
                }
                else
                    importo = (((decimal)rigo.Quantita) * rigo.Valore).ToDecimal();

                Codiciiva codiva = ArchiviProvider.GetCodiciIva(rigo.CodiceIva);

                // Se l'importo e a zero, sbianco la qta
                if (importo == 0) qta = 0.00M;

                // Devo scegliere il codice iva
                if (string.IsNullOrEmpty(rigo.CodiceIva))                  
                {
                    switch (rigo.TipoServizioParcellazione)
                    {
                        // Spese anticipate
                        case "A": 
                            if (!string.IsNullOrEmpty(dati770.CodiciIvaSpeseAnticipate))
                                rigo.CodiceIva = dati770.CodiciIvaSpeseAnticipate;
                            break;
                        default:
                            if (!string.IsNullOrEmpty(dati770.IdCodiciIva)) rigo.CodiceIva = dati770.IdCodiciIva;
                            break;
                    }
                }

                // Valorizzo il dettaglio delle linee
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i] = new ClasseFE123.DettaglioLineeType();
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].NumeroLinea = numero.ToString(); // Incrementale
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].Descrizione = ctrDescrizione(rigo.Descrizione);
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].Quantita = ImpostaValore(qta);
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].QuantitaSpecified = true;
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].PrezzoUnitario = ImpostaValore(importo);
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].PrezzoTotale = ImpostaValore(qta * importo);

                if (!string.IsNullOrEmpty(rigo.CodiceIva))
                    CodiceIvaRigo(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i], rigo.CodiceIva);
                else
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].AliquotaIVA = 0.00M;

                // Se ho importi a zero per qualsiasi motivo sbianco altri campi
                if (importo == 0)
                {
                    // N2 or N22 by document date against the same cut-off as the ClasseFE122
                    // overload.
                    if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data < new DateTime(2020, 10, 01))
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].Natura = ClasseFE123.NaturaType.N2;
                    else
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].Natura = ClasseFE123.NaturaType.N22;

                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i].NaturaSpecified = true;
                }

                AltriDatiMagazzino(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[i],
                                    movimento.DataFattura.Value, null, null);

                // Incremento
                i++;
            }
        }

        /// <summary>
        /// Writes the document total and the Causale array. The array length is 1, plus one for
        /// each of FECausale and DescrizioneDocumento that is non-empty. The fill below tests the
        /// same two conditions, so every slot gets a value, and the two sets of checks must stay in
        /// step.
        /// </summary>
        private void PiedeParcellazione(ClasseFE122.FatturaElettronicaType fe, Parcella movimento)
        {
            // The total is taken from movimento.Totale as stored, not summed from the lines
            // written by CorpoParcellazione.
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento = ImpostaValore(movimento.Totale);
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumentoSpecified = true;

            // Assegno un numero di righe per le causali
            int numeroRigheCausale = 1;

            if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.FECausale))
                numeroRigheCausale += 1;

            if (!string.IsNullOrEmpty(DatiFe.DescrizioneDocumento))
                numeroRigheCausale += 1;

            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale = new string[numeroRigheCausale];
            // Slot 0 always starts as "FATTURA".
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] = "FATTURA";

            // Only when InfoGlobali.LicenzaUso is "422", the company IBAN read through
            // LeggiIbanAzienda for AziendaCorrente is appended to slot 0. It does not get a slot
            // of its own, so the array size is unaffected.
            if (InfoGlobali.LicenzaUso=="422")
            {
                // Aggiungo anche le coordinate bancarie (lo sorollo per assicurarmi che ci sia)
                String coordinateBancarie = LibreriaMagazzino.Effetti.LeggiIbanAzienda(this.AziendaCorrente.IdAnagrafica);
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] += " - Coordinate bancarie per il pagamento: " + coordinateBancarie;
            }

            // Riempo la causale
            int j = 0;
            // The fill order is the description first, then the customer causale. With both
            // present the array is ["FATTURA", description, " - " + FECausale]; with only
            // FECausale it is ["FATTURA", " - " + FECausale].
            if (!string.IsNullOrEmpty(DatiFe.DescrizioneDocumento))
            {
                j += 1;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[j] = ctrDescrizione(DatiFe.DescrizioneDocumento);
            }

            if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.FECausale))
            {
                j += 1;
                // The customer text gets a " - " prefix and, like the description, passes through
                // ctrDescrizione.
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[j] = " - " +
                    ctrDescrizione(CliforFE.DatiAnagrafici.FECausale);
            }          
        }

        /// <summary>
        /// Same as the ClasseFE122 overload, on the ClasseFE123 types, with the same rule that the
        /// counting and filling conditions must match.
        /// </summary>
        private void PiedeParcellazione(ClasseFE123.FatturaElettronicaType fe, Parcella movimento)
        {
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento = ImpostaValore(movimento.Totale);
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumentoSpecified = true;

            // Assegno un numero di righe per le causali
            int numeroRigheCausale = 1;

            if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.FECausale))
                numeroRigheCausale += 1;

            if (!string.IsNullOrEmpty(DatiFe.DescrizioneDocumento))
                numeroRigheCausale += 1;

            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale = new string[numeroRigheCausale];
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] = "FATTURA";

            if (InfoGlobali.LicenzaUso == "422")
            {
                // Aggiungo anche le coordinate bancarie (lo sorollo per assicurarmi che ci sia)
                String coordinateBancarie = LibreriaMagazzino.Effetti.LeggiIbanAzienda(this.AziendaCorrente.IdAnagrafica);
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] += " - Coordinate bancarie per il pagamento: " + coordinateBancarie;
            }

            // Riempo la causale
            int j = 0;
            if (!string.IsNullOrEmpty(DatiFe.DescrizioneDocumento))
            {
                j += 1;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[j] = ctrDescrizione(DatiFe.DescrizioneDocumento);
            }

            if (!string.IsNullOrEmpty(CliforFE.DatiAnagrafici.FECausale))
            {
                j += 1;
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[j] = " - " +
                    ctrDescrizione(CliforFE.DatiAnagrafici.FECausale);
            }
        }

        /// <summary>
        /// Builds the VAT summary, with one DatiRiepilogo for each distinct CodiceIva in
        /// movimento.ListaDettaglio. When run after CorpoParcellazione, the groups include the
        /// Spese studio line and the codes filled in there. The first DatiCassaPrevidenziale
        /// contribution, if one is on the header, is added to the group whose rate or nature
        /// matches it.
        /// </summary>
        private void TotaliIvaParcellazione(ClasseFE122.FatturaElettronicaType fe, Parcella movimento)
        {
            // The taxable amount for a code is the sum of Valore × Quantita, whatever quantity
            // split the lines used. Two rows of the same code, 2 × 50 and 1 × 100, give 200.
            var query = from p in movimento.ListaDettaglio
                        group p by p.CodiceIva into g
                        select new { CodiceIva = g.Key, Imponibile = g.Sum(m => m.Valore * m.Quantita) };

            // query is evaluated here for the count and again by the foreach. Both passes see the
            // same list, because nothing changes it in between.
            fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo = new ClasseFE122.DatiRiepilogoType[query.Count()];

            int i = 0;
            foreach (var somme in query)
            {              
                string esigibilita = string.Empty;
                // The code record supplies the rate, Natura and RiferimentoNormativo for the whole
                // group.
                Codiciiva iva = ArchiviProvider.GetCodiciIva(somme.CodiceIva);

                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i] = new ClasseFE122.DatiRiepilogoType();
                // The rate is written first and reset to 0 when the code carries a Natura other
                // than "N0". That Natura text must match a NaturaType member name for Enum.Parse.
                // Codes without a Natura, or with "N0", keep their rate and get esigibilita "I" by
                // default.
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].AliquotaIVA = iva.Aliquota.ToDecimal();

                // Se ho una natura devo metter l'aliquota iva a 0.00
                if (!string.IsNullOrEmpty(iva.Natura) && iva.Natura != "N0")
                {
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].AliquotaIVA = 0.00M;
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Natura = (ClasseFE122.NaturaType)Enum.Parse(typeof(ClasseFE122.NaturaType), iva.Natura);
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].NaturaSpecified = true;
                }
                else
                    esigibilita = "I";

                // Recupero delle casse 
                decimal impieva = somme.Imponibile.ToDecimal();
                // Only element 0 of DatiCassaPrevidenziale is looked at. Its
                // ImportoContributoCassa joins this group's taxable amount when its non-zero rate
                // equals this code's rate, or when its rate is 0 and its Natura name equals this
                // code's Natura. For example, lines of 1000 at 22% and a contribution of 40 at 22%
                // give a taxable amount of 1040.
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                {
                    if ((fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA != 0.00M)
                        && (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA == iva.Aliquota))
                        impieva += fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].ImportoContributoCassa;

                    // Aggiungo quelle senza iva se esiste una natura
                    if ((fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA == 0.00M)
                       && (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].Natura.ToString() == iva.Natura))
                        impieva += fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].ImportoContributoCassa;
                }
                fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].ImponibileImporto = ImpostaValore(impieva);

                // Se ho un'aliquota iva
                if(somme.CodiceIva != null && !iva.Aliquota.IsNullOrZero())
                {
                    // The tax is taxable × rate / 100, rounded to 2 decimals, so 1040 × 22 / 100 =
                    // 228.80. A null code, or a null or zero rate, gives 0.00.
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Imposta =
                        ImpostaValore(((impieva * iva.Aliquota.Value)/100).Arrotonda(2));
                }
                else
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].Imposta = 0.00M;
                // Regime fiscale Ordinario
                if (CliforFE.swSplitPayment.GetValueOrDefault() && iva.Natura != "N6")
                    esigibilita = "S";

                // Esigibilita rises in priority. It starts as "I" for codes that keep their rate,
                // becomes "S" for split-payment customers unless the Natura is "N6", and becomes
                // "D", overriding both, when the yearly data has regime RF16 or RF17 or RegimeIVA
                // "V". A code with a Natura and none of these conditions keeps an empty value.
                if (DatiAnnualiFE.FERegimeFiscale=="RF16" || DatiAnnualiFE.FERegimeFiscale == "RF17" ||
                    DatiAnnualiFE.RegimeIVA == "V") // Iva per cassa
                    esigibilita = "D";

                // An empty value leaves EsigibilitaIVASpecified false, so the element is not
                // written.
                if (!string.IsNullOrEmpty(esigibilita))
                {
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].EsigibilitaIVA = (ClasseFE122.EsigibilitaIVAType)Enum.Parse(typeof(ClasseFE122.EsigibilitaIVAType), esigibilita);
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].EsigibilitaIVASpecified = true;
                }

                // 07/02/2016 Inserisco il riferimento normativo se lo ho
                if (!string.IsNullOrEmpty(iva.RiferimentoNormativo))
                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo[i].RiferimentoNormativo = iva.RiferimentoNormativo;

                // i advances once per group, in step with the array sized from query.Count().
                i++;
            }
        }
    }
}
