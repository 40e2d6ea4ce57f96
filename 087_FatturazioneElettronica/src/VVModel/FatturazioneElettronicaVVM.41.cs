/*
 * Turns a warehouse movement into the extra data of an electronic invoice: per-line
 * "AltriDatiGestionali" entries and the document footer. AltriDatiMagazzino works in two passes.
 * The first pass counts entries in riga and gathers their text into two 100-slot arrays. The
 * second pass allocates an array of exactly that count and fills it in the same order, turning
 * text prefixes into entry names. PiedeMagazzino writes the cash discount, total, reasons,
 * transport data and delivery address into the first invoice body. Both methods read shared
 * instance state such as CliforFE, DestinazioneFE, DocumentoFE, DatiFe and the lookup lists.
 */
using System;
using System.Linq;
using FatturazioneElettronica.Model;
using Libreria;
using LibreriaMagazzino.Model;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : Libreria.ZENRELORModel
    {

        private void AltriDatiMagazzino(ClasseFE123.DettaglioLineeType dettagliorigo, DateTime datadocumento, Movimentimagazzinoarticoli articolo, Articoli articolomagazzino)
        {
            // In the first pass riga counts the entries to allocate. From the allocation on, it is
            // reused as the write index, so every increment up here must match one write further
            // down.
            int riga = 0;
            string quantita = string.Empty;
            // Each buffer has 100 fixed slots, so one line can produce at most 100 description
            // texts or list texts. Unused slots stay null and the second pass skips them.
            string[] descrizioneriga = new string[100];
            string[] campielenco = new string[100];

            if (articolo != null)
            {
                // ROW 1
                if (articolomagazzino != null && !string.IsNullOrEmpty(articolomagazzino.NomeScientifico)) riga++;

                // Only QuantitaMisura01 adds to the count, and the measure string starts from it.
                // For example, 2, 3, 4 and a total of 24 give "2x3x4=24".
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(articolo.QuantitaMisura01))
                {
                    riga++;
                    quantita = articolo.QuantitaMisura01.ToString();
                }
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(articolo.QuantitaMisura02)) quantita = quantita + "x" + articolo.QuantitaMisura02.ToString();
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(articolo.QuantitaMisura03)) quantita = quantita + "x" + articolo.QuantitaMisura03.ToString();
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(articolo.QuantitaMisura)) quantita = quantita + "=" + articolo.QuantitaMisura.ToString();

                int i = 0;
                // A row of type "M" contributes the fixed text "Sconto merce" as its first
                // description slot.
                if (articolo.TipoRigo == "M") { descrizioneriga[i] = "Sconto merce"; i++; riga++; }
                // This reads articolomagazzino without a null check, so this path expects the
                // article record whenever IdArticolo is set.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(articolo.IdArticolo) && DGMagazzino.swStampadescrizioneAggiuntivaArticoliDoc == true && !string.IsNullOrEmpty(articolomagazzino.DescrizioneAggiuntiva))
                {
                    string mystring = articolomagazzino.DescrizioneAggiuntiva;
                    // The extra description is split on Environment.NewLine, and each part is cut
                    // into 60-character chunks. A 130-character line yields chunks of 60, 60 and
                    // 10, which is three entries. Blank lines yield none because the while loop
                    // does not run on an empty string.
                    string[] lines = mystring.Split(new string[] { Environment.NewLine }, StringSplitOptions.None);
                    for (int righesplit = 0; righesplit < lines.Length; righesplit++)
                    {
                        mystring = lines[righesplit];
                        while (!string.IsNullOrEmpty(mystring))
                        {
                            string mystringRiduci = string.Empty;
                            if (mystring.Length < 60) { mystringRiduci = mystring; mystring = string.Empty; }
                            else { mystringRiduci = mystring.Substring(0, 60); mystring = mystring.Substring(60); }
                            descrizioneriga[i] = mystringRiduci; i++; riga++;
                        }
                    }
                }

                // The movement rows for this line (found by articolo.Id) supply the expiry dates,
                // lots and serial numbers below. If it returns null, all three lists are skipped.
                var righemovimentoarticolocontoterzi = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(articolo.Id);

                if (righemovimentoarticolocontoterzi != null)
                {
                    // Expiry dates are listed only when the article's GestioneScadenze is "A" and
                    // the licence code differs from "176".
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(articolo.IdArticolo) && articolomagazzino.GestioneScadenze == "A" && InfoGlobali.LicenzaUso != "176")
                    {
                        // Resetting i here makes the list buffer start at slot 0. Without this
                        // branch, list texts start at the slot after the last description index,
                        // leaving leading gaps that the second pass ignores.
                        string myScadenza = "Scadenze: "; i = 0;
                        foreach (var sca in righemovimentoarticolocontoterzi.Where(x => x.DataScadenza.HasValue))
                        {
                            // Flushes before a separator (3) plus a 10-character date would pass
                            // 49. Starting from "Scadenze: " (10), three dates reach 20, 33 and
                            // 46. A fourth would make 59, so the first text is flushed and the
                            // fourth date opens a new text that has no prefix.
                            if (myScadenza.Length + 3 + 10 > 49) { campielenco[i] = myScadenza; i++; riga++; myScadenza = string.Empty; }
                            if (myScadenza.Length > 0 && myScadenza != "Scadenze: ") myScadenza = myScadenza + " - ";
                            myScadenza = myScadenza + sca.DataScadenza.Value.ToShortDateString();
                        }
                        if (!string.IsNullOrEmpty(myScadenza))
                        {
                            // Drops a text that is still only the bare "Scadenze: " prefix, which
                            // happens when no row had a DataScadenza.
                            if (myScadenza.Length != 10 || (myScadenza.Length == 10 && myScadenza.Substring(0, 10) != "Scadenze: "))
                            {
                                campielenco[i] = myScadenza; i++; riga++; myScadenza = string.Empty;
                            }
                        }
                    }

                    string myLotto = "Lotti: ";
                    foreach (var item in righemovimentoarticolocontoterzi)
                    {
                        if (!string.IsNullOrEmpty(item.Lotto))
                        {
                            // With swLottoDataCarico set, a lot is cut at its first "-" (for
                            // example "L7-05" becomes "L7"). A dash at position 0 is left alone.
                            // The change is written back onto the fetched row object.
                            if (articolomagazzino.swLottoDataCarico == true && item.Lotto.IndexOf("-") > 0)
                                item.Lotto = item.Lotto.Substring(0, item.Lotto.IndexOf("-"));

                            // A lot with fishing data gets bridator own entries: the lot, the FAO code,
                            // the FAO origin and the fishing method. It is not joined to the
                            // shared "Lotti: " line.
                            if (!string.IsNullOrEmpty(item.CodiceOriginePesca) || !string.IsNullOrEmpty(item.CodiceModalitaPesca))
                            {
                                // Clearing myLotto means any plain lot after this one starts
                                // without the "Lotti: " prefix. In the second pass such a text
                                // takes whatever name the preceding entry set.
                                campielenco[i] = "Lotti: " + item.Lotto.Trim(); i++; riga++; myLotto = string.Empty;
                                if (!string.IsNullOrEmpty(item.CodiceOriginePesca))
                                {
                                    campielenco[i] = "CODICEFAO:" + item.CodiceOriginePesca.Trim(); i++; riga++;
                                    // FirstOrDefault makes an unknown FAO code add no origin
                                    // entry. The count rises only when an entry is written, so the
                                    // two passes stay in step.
                                    var originefao = ListaOrigineFAO.FirstOrDefault(x => x.Codice == item.CodiceOriginePesca);
                                    if (originefao != null) { campielenco[i] = "ORIGINEFAO:" + originefao.Descrizione.Trim(); i++; riga++; }
                                }
                                if (!string.IsNullOrEmpty(item.CodiceModalitaPesca))
                                {
                                    var modalitapesca = ListaModalitaPesca.FirstOrDefault(x => x.Codice == item.CodiceModalitaPesca);
                                    if (modalitapesca != null) { campielenco[i] = "MODPESCA:" + modalitapesca.Descrizione.Trim(); i++; riga++; }
                                }
                            }
                            else
                            {
                                // Flushes when " - " plus the next lot would take the text past 60
                                // characters.
                                if (myLotto.Length + 3 + item.Lotto.Trim().Length > 60) { campielenco[i] = myLotto; i++; riga++; myLotto = string.Empty; }
                                // A length above 7 means the text already holds more than the bare
                                // "Lotti: " prefix, so a separator is needed.
                                if (myLotto.Length > 7) myLotto = myLotto + " - ";
                                myLotto = myLotto + item.Lotto.Trim();
                                // Each non-fishing lot is flushed right after being appended, so
                                // each lot normally becomes bridator own entry.
                                if (myLotto.Length != 7 || (myLotto.Length == 7 && myLotto.Substring(0, 7) != "Lotti: "))
                                {
                                    campielenco[i] = myLotto; i++; riga++; myLotto = string.Empty;
                                }
                            }
                        }
                    }

                    // Null serials are skipped, but empty strings pass and are trimmed to nothing.
                    string myMatricola = "Matricole: ";
                    foreach (var mat in righemovimentoarticolocontoterzi.Where(x => x.Matricola != null))
                    {
                        if (myMatricola.Length + 3 + mat.Matricola.Trim().Length > 60) { campielenco[i] = myMatricola; i++; riga++; myMatricola = string.Empty; }
                        if (myMatricola.Length > 7) myMatricola = myMatricola + " - ";
                        myMatricola = myMatricola + mat.Matricola.Trim();
                    }
                    if (!string.IsNullOrEmpty(myMatricola))
                    {
                        // Skips the leftover text when it is only the 11-character "Matricole: "
                        // prefix, meaning no serial was appended after the last flush.
                        if (myMatricola.Length != 11 || (myMatricola.Length == 11 && myMatricola.Substring(0, 11) != "Matricole: "))
                        {
                            campielenco[i] = myMatricola; i++; riga++; myMatricola = string.Empty;
                        }
                    }
                }
            }

            // DICHIARAZIONE ESENZIONE IVA
            bool dichesenzione = false;
            // The exemption declaration is added only when all its client fields are set, the
            // protocol is exactly 23 characters, and the document date falls inside the exemption
            // range and in or after the year the code sets as the minimum.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(CliforFE.InizioEsenzioneIva) &&
                    !Libreria.FunzioniNumeriche.IsNullOrZero(CliforFE.FineEsenzioneIva) &&
                    !string.IsNullOrEmpty(CliforFE.NumeroEsenzioneIva) &&
                    !Libreria.FunzioniNumeriche.IsNullOrZero(CliforFE.DataEsenzioneIva) &&
                    !string.IsNullOrEmpty(CliforFE.ProtocolloEsenzioneIva) && CliforFE.ProtocolloEsenzioneIva.Length == 23 &&
                    datadocumento >= CliforFE.InizioEsenzioneIva && datadocumento <= CliforFE.FineEsenzioneIva && datadocumento.Year >= 2022)
            {
                riga++;
                dichesenzione = true;
            }


            // DATI TIPO 1.3
            if (articolo != null && !string.IsNullOrEmpty(articolo.FETipodato)) riga++;


            // If nothing was counted, AltriDatiGestionali is not assigned at all and keeps
            // whatever value it had.
            if (riga != 0)
            {
                // The array length is the exact count from the first pass, so any write the first
                // pass did not count would run past its end.
                dettagliorigo.AltriDatiGestionali = new ClasseFE123.AltriDatiGestionaliType[riga];
                riga = 0;
                if (articolo != null)
                {
                    if (articolomagazzino != null && !string.IsNullOrEmpty(articolomagazzino.NomeScientifico))
                    {
                        dettagliorigo.AltriDatiGestionali[riga] = AltriDati123("NOMESCIENT", articolomagazzino.NomeScientifico, null, null);
                        riga++;
                    }
                    if (!string.IsNullOrEmpty(quantita))
                    {
                        dettagliorigo.AltriDatiGestionali[riga] = AltriDati123("Misure", quantita, null, null);
                        riga++;
                    }
                    // All 100 slots are scanned. Only the filled ones produce entries, so gaps
                    // left by the index handling above do no harm.
                    for (int i = 0; i < descrizioneriga.Length; i++)
                    {
                        string myRiga = descrizioneriga[i];
                        if (!string.IsNullOrEmpty(myRiga))
                        {
                            // The name is written with bridator leading " - " as it stands.
                            dettagliorigo.AltriDatiGestionali[riga] = AltriDati123(" - Descr", myRiga, null, null);
                            riga++;
                        }
                    }

                    // NomeTipoDato is not reset for each slot. A text with no known prefix, such
                    // as a continued date or lot text, reuses the name set by the previous entry.
                    string NomeTipoDato = string.Empty;
                    for (int i = 0; i < campielenco.Length; i++)
                    {
                        string myRiga = campielenco[i];
                        if (!string.IsNullOrEmpty(myRiga))
                        {
                            // Lot, date and serial texts keep their prefix in the value. The FAO
                            // and fishing-method prefixes are stripped below, and Replace removes
                            // every occurrence of the prefix, not only the leading one.
                            if (myRiga.Length > 7 && myRiga.Substring(0, 7) == "Lotti: ") NomeTipoDato = "Lotti";
                            else if (myRiga.Length > 10 && myRiga.Substring(0, 10) == "Scadenze: ") NomeTipoDato = "Scadenze";
                            else if (myRiga.Length > 10 && myRiga.Substring(0, 10) == "Matricole:") NomeTipoDato = "Matricole";
                            else if (myRiga.Length > 10 && myRiga.Substring(0, 10) == "CODICEFAO:")
                            {
                                NomeTipoDato = "CODICEFAO";
                                myRiga = myRiga.Replace("CODICEFAO:", "");
                            }
                            else if (myRiga.Length > 11 && myRiga.Substring(0, 11) == "ORIGINEFAO:")
                            {
                                NomeTipoDato = "ORIGINEFAO";
                                myRiga = myRiga.Replace("ORIGINEFAO:", "");
                            }
                            else if (myRiga.Length > 9 && myRiga.Substring(0, 9) == "MODPESCA:")
                            {
                                NomeTipoDato = "MODPESCA";
                                myRiga = myRiga.Replace("MODPESCA:", "");
                            }

                            dettagliorigo.AltriDatiGestionali[riga] = AltriDati123(NomeTipoDato, myRiga, null, null);
                            riga++;
                        }
                    }
                }

                // DICHIARAZIONE ESENZIONE IVA
                if (dichesenzione == true)
                {
                    // Rebuilds the 23-character protocol as its first 17 characters, "/", then its
                    // last 6. For example, "ABCDEFGHIJKLMNOPQ123456" becomes
                    // "ABCDEFGHIJKLMNOPQ/123456".
                    string ricostruito = CliforFE.ProtocolloEsenzioneIva.Substring(0, 17) + "/" + CliforFE.ProtocolloEsenzioneIva.Substring(17, 6);
                    dettagliorigo.AltriDatiGestionali[riga] = AltriDati123("AswDichInt", ricostruito, null, null);
                    riga++;
                }
                // DATI TIPO 1.3
                if (articolo != null && !string.IsNullOrEmpty(articolo.FETipodato))
                {
                    string valoreNumero = string.Empty;
                    // The numeric reference is passed as text, and only when it is non-zero.
                    // Otherwise an empty string goes through.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(articolo.FERiferimentoNumero)) valoreNumero = articolo.FERiferimentoNumero.Value.ToString();
                    // Passes the type, text reference, number string and date to AltriDati123 in
                    // that order.
                    dettagliorigo.AltriDatiGestionali[riga] = AltriDati123(articolo.FETipodato, articolo.FERiferimentoTesto, valoreNumero, articolo.FERiferimentoData);
                    riga++;
                }
            }
        }

        /// <summary>
        /// Fills the document-level footer: cash discount, total, reasons, transport data and
        /// delivery address. It assumes that FatturaElettronicaBody[0] and bridator
        /// DatiGeneraliDocumento already exist.
        /// </summary>
        private void PiedeMagazzino(ClasseFE122.FatturaElettronicaType fe, Movimentimagazzino movimento)
        {

            // SCONTO CASSA
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(movimento.ScontoCassa))
            {
                // Replaces any existing discount array with a single entry built from ScontoCassa
                // and the code "SC".
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ScontoMaggiorazione = new ClasseFE122.ScontoMaggiorazioneType[1];
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ScontoMaggiorazione[0] = ImpostaSconto122("SC", 0, movimento.ScontoCassa);
            }

            // The total is copied straight from the movement. The matching Specified flag must be
            // true, or the XML serializer leaves the element out.
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento = movimento.TotaleDocumento;
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumentoSpecified = true;

            // CAUSALE
            string myCausaleCliente = CliforFE.DatiAnagrafici.FECausale;
            // A reason set on the destination overrides the client's own reason.
            if (DestinazioneFE != null && !string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.FECausale)) myCausaleCliente = DestinazioneFE.DatiAnagrafici.FECausale;
            // The reason array has two slots only when a client or destination reason exists.
            // Otherwise it holds just the document description.
            int numcausali = 1;
            if (!string.IsNullOrEmpty(myCausaleCliente)) numcausali = 2;
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale = new string[numcausali];
            fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] = DocumentoFE.Descrizione;
            // The invoice's own description, when present, replaces the document type's
            // description in slot 0, after passing through ctrDescrizione.
            if (!string.IsNullOrEmpty(DatiFe.DescrizioneDocumento)) fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[0] = ctrDescrizione(DatiFe.DescrizioneDocumento);
            // The second reason is written with a leading " - ", so joined reasons read as a
            // single line.
            if (!string.IsNullOrEmpty(myCausaleCliente)) fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Causale[1] = " - " + ctrDescrizione(myCausaleCliente);


            // Transport data is built only when the document type asks for accompanying data. A
            // null flag counts as no.
            if (DocumentoFE.swRichiestaDatiAccompagnatori == true)
            {
                fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto = new ClasseFE122.DatiTrasportoType();
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(movimento.IdVettore))
                {
                    // First throws if the carrier id is missing from ListaVettori, so the carrier
                    // list must already contain every carrier used by movements.
                    var varidvettore = ListaVettori.First(x => x.Id == movimento.IdVettore);
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DatiAnagraficiVettore = new ClasseFE122.DatiAnagraficiVettoreType();
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DatiAnagraficiVettore.IdFiscaleIVA = ImpostaIdFiscaleIVA122(varidvettore.DatiAnagrafici);
                    if (!string.IsNullOrEmpty(varidvettore.DatiAnagrafici.CodiceFiscale)) fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DatiAnagraficiVettore.CodiceFiscale = varidvettore.DatiAnagrafici.CodiceFiscale;
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DatiAnagraficiVettore.Anagrafica = ImpostaDatiAnagrafici122(varidvettore.DatiAnagrafici);
                }

                fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.CausaleTrasporto = movimento.DescrizioneTrasporto;

                // The number of packages goes through ToInt before being written as text, so any
                // decimal part is not kept as is.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(movimento.NumeroColli))
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.NumeroColli = Libreria.FunzioniNumeriche.ToInt(movimento.NumeroColli).ToString();

                if (!string.IsNullOrEmpty(movimento.AspettoBeni))
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.Descrizione = movimento.AspettoBeni;

                // Each weight is written only when non-zero, and its Specified flag is set with it
                // so the serializer emits it.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(movimento.Peso))
                {
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.PesoLordo = Libreria.FunzioniNumeriche.ToDecimal(movimento.Peso);
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.PesoLordoSpecified = true;
                }

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(movimento.PesoNetto))
                {
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.PesoNetto = Libreria.FunzioniNumeriche.ToDecimal(movimento.PesoNetto);
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.PesoNettoSpecified = true;
                }

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(movimento.DataTrasporto))
                {
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DataInizioTrasporto = movimento.DataTrasporto.Value;
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DataInizioTrasportoSpecified = true;
                    // The pickup moment is the transport date plus the time-of-day value when one
                    // is set. Otherwise it is the bare date.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(movimento.OraTrasporto))
                        fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DataOraRitiro = movimento.DataTrasporto.Value.Add(movimento.OraTrasporto.Value);
                    else fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DataOraRitiro = movimento.DataTrasporto.Value;
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.DataOraRitiroSpecified = true;
                }

            }

            // A delivery address is written only when the setting swDestinazioniFE is on, and only
            // if the destination has an address, postal code and ComuneLegale.
            if (DestinazioneFE != null && DGMagazzino.swDestinazioniFE == true)
            {
                if (!string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.Indirizzo) && !string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.Cap) &&
                    !string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.ComuneLegale))
                {
                    // Creates the transport block when the block above did not. When it did, this
                    // reuses that block, and the destination name below can overwrite the goods
                    // description set from AspettoBeni.
                    if (DocumentoFE.swRichiestaDatiAccompagnatori == false || DocumentoFE.swRichiestaDatiAccompagnatori == null)
                        fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto = new ClasseFE122.DatiTrasportoType();
                    if (!string.IsNullOrEmpty(DestinazioneFE.DatiAnagrafici.RagionprineVane))
                        fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.Descrizione = DestinazioneFE.DatiAnagrafici.RagionprineVane;
                    // The delivery term is always the fixed code "DPU" whenever a destination
                    // address is written.
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.TipoResa = "DPU";
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.IndirizzoResa = new ClasseFE122.IndirizzoType();
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.IndirizzoResa.Indirizzo = DestinazioneFE.DatiAnagrafici.Indirizzo;
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.IndirizzoResa.CAP = DestinazioneFE.DatiAnagrafici.Cap;
                    // The town name comes from Localita, while ComuneLegale is used only for the
                    // province test and the country lookup.
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.IndirizzoResa.Comune = DestinazioneFE.DatiAnagrafici.Localita;
                    // Provincia is left empty when ComuneLegale starts with "Z". The country is
                    // looked up from ComuneLegale and CodiceIso2 in either case.
                    if (!DestinazioneFE.DatiAnagrafici.ComuneLegale.StartsWith("Z"))
                        fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.IndirizzoResa.Provincia = DestinazioneFE.DatiAnagrafici.CodiceAuto;
                    fe.FatturaElettronicaBody[0].DatiGenerali.DatiTrasporto.IndirizzoResa.Nazione = LeggiNazione(DestinazioneFE.DatiAnagrafici.ComuneLegale, DestinazioneFE.DatiAnagrafici.CodiceIso2);
                }
            }

            return;
        }


    }

}
