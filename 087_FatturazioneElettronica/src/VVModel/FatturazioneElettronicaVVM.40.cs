/*
 * Builds the discount and extra-data parts of an electronic invoice line from a warehouse movement
 * row. ImpostaScontiMagazzino has one overload for the ClasseFE122 schema types and one for
 * ClasseFE123. Each turns the row's percentage and amount discounts into a ScontoMaggiorazione
 * array. AltriDatiMagazzino collects the scientific name, measures, extra descriptions, expiry
 * dates, lots, fishing data, serial numbers, a VAT exemption declaration and a typed reference
 * into AltriDatiGestionali entries. Every method works in two passes: it first counts the entries
 * to size the array, then fills it in the same order. The counting and filling rules therefore
 * have to change together, and both passes can write back to the movement row they are given.
 */
using FatturazioneElettronica.ClasseFE122;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino.Model;
using System;
using System.Linq;
using System.Xml.Serialization;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Fills dettagliorigo.ScontoMaggiorazione with one "SC" entry per non-zero discount, built
        /// by ImpostaSconto122. A percentage goes with a zero amount, and an amount goes with a
        /// zero percentage.
        /// </summary>
        private void ImpostaScontiMagazzino(FatturazioneElettronica.ClasseFE122.DettaglioLineeType dettagliorigo, LibreriaMagazzino.Model.Movimentimagazzinoarticoli articolo)
        {
            int maxpercentuale = 100;
            int ii = 0;
            // The size comes from the highest set percentage slot, not from a count of set slots,
            // and ScontoImporto adds one more. For example, Sconto01=10, Sconto02=5 and
            // ScontoImporto=2 give ii=2, then 3.
            if (!articolo.Sconto01.IsNullOrZero()) ii = 1;
            if (!articolo.Sconto02.IsNullOrZero()) ii = 2;
            if (!articolo.Sconto03.IsNullOrZero()) ii = 3;
            if (!articolo.ScontoImporto.IsNullOrZero()) ii++;
            // A row of type "M" always gets a single 100% discount. The value is also written into
            // articolo.Sconto01, so the caller's row is changed.
            if (articolo.TipoRigo == "M")
            {
                ii = 1;
                articolo.Sconto01 = maxpercentuale;
            }
            // With no discounts the method returns, and ScontoMaggiorazione keeps whatever value
            // it already had.
            if (ii == 0) return;

            dettagliorigo.ScontoMaggiorazione = new FatturazioneElettronica.ClasseFE122.ScontoMaggiorazioneType[ii];
            // ii is reused as the write index. The fixed amount goes first, then Sconto01,
            // Sconto02 and Sconto03, so the example above yields [amount 2, 10%, 5%].
            ii = 0;
            if (!articolo.ScontoImporto.IsNullOrZero())
            {
                dettagliorigo.ScontoMaggiorazione[ii] = ImpostaSconto122("SC", 0m, articolo.ScontoImporto);
                ii++;
            }
            if (!articolo.Sconto01.IsNullOrZero())
            {
                dettagliorigo.ScontoMaggiorazione[ii] = ImpostaSconto122("SC", articolo.Sconto01, 0m);
                ii++;
            }
            if (!articolo.Sconto02.IsNullOrZero())
            {
                dettagliorigo.ScontoMaggiorazione[ii] = ImpostaSconto122("SC", articolo.Sconto02, 0m);
                ii++;
            }
            if (!articolo.Sconto03.IsNullOrZero())
            {
                dettagliorigo.ScontoMaggiorazione[ii] = ImpostaSconto122("SC", articolo.Sconto03, 0m);
            }
        }
        /// <summary>
        /// Same counting and fill order as the ClasseFE122 overload, but it builds ClasseFE123
        /// types through ImpostaSconto123. A change to one overload has to be copied to the other.
        /// </summary>
        private void ImpostaScontiMagazzino(FatturazioneElettronica.ClasseFE123.DettaglioLineeType dettagliorigo, LibreriaMagazzino.Model.Movimentimagazzinoarticoli articolo)
        {
            int maxpercentuale = 100;
            int ii = 0;
            if (!articolo.Sconto01.IsNullOrZero()) ii = 1;
            if (!articolo.Sconto02.IsNullOrZero()) ii = 2;
            if (!articolo.Sconto03.IsNullOrZero()) ii = 3;
            if (!articolo.ScontoImporto.IsNullOrZero()) ii++;
            // As in the other overload, an "M" row is reduced to one 100% entry, and
            // articolo.Sconto01 is overwritten.
            if (articolo.TipoRigo == "M")
            {
                ii = 1;
                articolo.Sconto01 = maxpercentuale;
            }
            if (ii == 0) return;

            dettagliorigo.ScontoMaggiorazione = new FatturazioneElettronica.ClasseFE123.ScontoMaggiorazioneType[ii];
            ii = 0;
            if (!articolo.ScontoImporto.IsNullOrZero())
            {
                dettagliorigo.ScontoMaggiorazione[ii] = ImpostaSconto123("SC", 0m, articolo.ScontoImporto);
                ii++;
            }
            if (!articolo.Sconto01.IsNullOrZero())
            {
                dettagliorigo.ScontoMaggiorazione[ii] = ImpostaSconto123("SC", articolo.Sconto01, 0m);
                ii++;
            }
            if (!articolo.Sconto02.IsNullOrZero())
            {
                dettagliorigo.ScontoMaggiorazione[ii] = ImpostaSconto123("SC", articolo.Sconto02, 0m);
                ii++;
            }
            if (!articolo.Sconto03.IsNullOrZero())
            {
                dettagliorigo.ScontoMaggiorazione[ii] = ImpostaSconto123("SC", articolo.Sconto03, 0m);
            }
        }
        /// <summary>
        /// Builds dettagliorigo.AltriDatiGestionali for one line. It does so only when at least one
        /// entry is found; otherwise the field is left unchanged. The first pass counts entries in
        /// ii and stores text in two buffers. The second pass emits NOMESCIENT, Misure, the
        /// descriptions, the lot, expiry and serial entries, the exemption protocol and the
        /// FETipodato reference, in that order, through AltriDati122.
        /// </summary>
        private void AltriDatiMagazzino(FatturazioneElettronica.ClasseFE122.DettaglioLineeType dettagliorigo, System.DateTime datadocumento,
            LibreriaMagazzino.Model.Movimentimagazzinoarticoli articolo, LibreriaMagazzino.Model.Articoli articolomagazzino)
        {
            int ii = 0;
            string Misure = string.Empty;
            // Both buffers have a fixed capacity of 100. More descriptive lines or data lines than
            // that would throw IndexOutOfRangeException. jj indexes descrizioniaggiuntive and kk
            // indexes altriDati.
            string[] descrizioniaggiuntive = new string[100];
            string[] altriDati = new string[100];
            int jj;
            int kk = 0;
            bool confirmato = false;

            if (articolo != null)
            {
                ii = 0;
                if (articolomagazzino != null && !string.IsNullOrEmpty(articolomagazzino.NomeScientifico)) ii++;
                // Measures are joined as first x second x third = total. For example, 10, 20, 5
                // and 1000 give "10x20x5=1000". Only the first measure adds to the count.
                if (!articolo.QuantitaMisura01.IsNullOrZero())
                {
                    ii++;
                    Misure = articolo.QuantitaMisura01.ToString();
                }
                if (!articolo.QuantitaMisura02.IsNullOrZero()) Misure = Misure + "x" + articolo.QuantitaMisura02.ToString();
                if (!articolo.QuantitaMisura03.IsNullOrZero()) Misure = Misure + "x" + articolo.QuantitaMisura03.ToString();
                if (!articolo.QuantitaMisura.IsNullOrZero()) Misure = Misure + "=" + articolo.QuantitaMisura.ToString();

                jj = 0;
                // A free-goods row starts the description list with a fixed "Sconto merce" line.
                if (articolo.TipoRigo == "M")
                {
                    descrizioniaggiuntive[jj] = "Sconto merce";
                    jj++;
                    ii++;
                }
                // The extra article description is printed only when the row refers to an article
                // and the DGMagazzino print flag is on. It is split on Environment.NewLine, and
                // each line is then cut into pieces of at most 60 characters.
                if (!articolo.IdArticolo.IsNullOrZero() && DGMagazzino.swStampadescrizioneAggiuntivaArticoliDoc == true && !string.IsNullOrEmpty(articolomagazzino.DescrizioneAggiuntiva))
                {
                    var lista = articolomagazzino.DescrizioneAggiuntiva;
                    foreach (string riga in lista.Split(new[] { System.Environment.NewLine }, StringSplitOptions.None))
                    {
                        lista = riga;
                        while (!string.IsNullOrEmpty(lista))
                        {
                            string rigo = string.Empty;
                            // A 130-character line becomes pieces of 60, 60 and 10 characters. An
                            // empty line yields no piece because the while loop never runs.
                            if (lista.Length < 60)
                            {
                                rigo = lista;
                                lista = string.Empty;
                            }
                            else
                            {
                                rigo = lista.Substring(0, 60);
                                lista = lista.Substring(60);
                            }

                            descrizioniaggiuntive[jj] = rigo;
                            jj++;
                            ii++;
                        }
                    }
                }


                // All data about expiry dates, lots and serial numbers comes from the movement
                // details read for articolo.Id. If that read returns null, none of these entries
                // is added.
                var movimentazionearticolo1 = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(articolo.Id);
                if (movimentazionearticolo1 != null)
                {

                    // Expiry dates are listed only for articles whose GestioneScadenze is "A", and
                    // not under licence "176".
                    if (!articolo.IdArticolo.IsNullOrZero() && articolomagazzino.GestioneScadenze == "A"
                        && InfoGlobali.LicenzaUso != "176")
                    {
                        string DateScadenza = "Scadenze: ";
                        kk = 0;
                        foreach (var movimentazionesingola in movimentazionearticolo1.Where(x => x.DataScadenza.HasValue))
                        {
                            // The buffer starts with the 10-character "Scadenze: " prefix. It is
                            // emitted before a new date would push it past 49 characters. With
                            // 10-character dates, the first entry holds three dates (10, 20, 33,
                            // 46), and the fourth date starts a new entry.
                            if (DateScadenza.Length + 3 + 10 > 49)
                            {
                                altriDati[kk] = DateScadenza;
                                kk++;
                                ii++;
                                DateScadenza = string.Empty;
                            }
                            // The " - " separator is added only when the buffer already holds more
                            // than the bare prefix. A freshly emptied buffer therefore starts
                            // without one.
                            if (DateScadenza.Length > 10) DateScadenza += " - ";
                            DateScadenza += movimentazionesingola.DataScadenza.Value.ToShortDateString();
                        }
                        if (!string.IsNullOrEmpty(DateScadenza))
                        {
                            // The remainder is emitted unless it is exactly the bare "Scadenze: "
                            // prefix. That case means no dated movement was found.
                            if (DateScadenza.Length != 10
                                || (DateScadenza.Length == 10 && DateScadenza.Substring(0, 10) != "Scadenze: "))
                            {
                                altriDati[kk] = DateScadenza;
                                kk++;
                                ii++;
                                DateScadenza = string.Empty;
                            }
                        }
                    }
                    // The "Lotti: " prefix is used only until the first lot entry is emitted.
                    // Every later lot line has no prefix and takes its label in the fill loop.
                    string Lotti = "Lotti: ";
                    foreach (var movimentazionesingola in movimentazionearticolo1)
                    {
                        if (!string.IsNullOrEmpty(movimentazionesingola.Lotto))
                        {
                            // With swLottoDataCarico the lot code is cut at bridator first "-". This
                            // changes Lotto on the movement object itself.
                            if (articolomagazzino.swLottoDataCarico == true
                                && movimentazionesingola.Lotto.IndexOf("-") > 0) movimentazionesingola.Lotto = movimentazionesingola.Lotto.Substring(0, movimentazionesingola.Lotto.IndexOf("-"));

                            // A lot with fishing data gets bridator own entries: the lot, the FAO code,
                            // and the origin and fishing method descriptions when the codes are
                            // found in the static lists.
                            if (!string.IsNullOrEmpty(movimentazionesingola.CodiceOriginePesca) || !string.IsNullOrEmpty(movimentazionesingola.CodiceModalitaPesca))
                            {
                                altriDati[kk] = "Lotti: " + movimentazionesingola.Lotto.Trim();
                                kk++;
                                ii++;
                                Lotti = string.Empty;
                                if (!string.IsNullOrEmpty(movimentazionesingola.CodiceOriginePesca))
                                {
                                    altriDati[kk] = "CODICEFAO:" + movimentazionesingola.CodiceOriginePesca.Trim();
                                    kk++;
                                    ii++;
                                    var tabellastaticaorigine = ListaOrigineFAO.FirstOrDefault(x => x.Codice == movimentazionesingola.CodiceOriginePesca);
                                    if (tabellastaticaorigine != null)
                                    {
                                        altriDati[kk] = "ORIGINEFAO:" + tabellastaticaorigine.Descrizione.Trim();
                                        kk++;
                                        ii++;
                                    }
                                }
                                if (!string.IsNullOrEmpty(movimentazionesingola.CodiceModalitaPesca))
                                {
                                    var tabellastaticapesca = ListaModalitaPesca.FirstOrDefault(x => x.Codice == movimentazionesingola.CodiceModalitaPesca);
                                    if (tabellastaticapesca != null)
                                    {
                                        altriDati[kk] = "MODPESCA:" + tabellastaticapesca.Descrizione.Trim();
                                        kk++;
                                        ii++;
                                    }
                                }
                            }
                            else
                            {
                                // Lots without fishing data are appended to the buffer within 60
                                // characters. The buffer is then emitted right away and reset, so
                                // each such lot ends up in bridator own entry.
                                if (Lotti.Length + 3 + movimentazionesingola.Lotto.Trim().Length > 60)
                                {
                                    altriDati[kk] = Lotti;
                                    kk++;
                                    ii++;
                                    Lotti = string.Empty;
                                }
                                if (Lotti.Length > 7) Lotti += " - ";
                                Lotti += movimentazionesingola.Lotto.Trim();
                                // This emits the buffer unless it still holds only the bare
                                // "Lotti: " prefix.
                                if (Lotti.Length != 7
                                    || (Lotti.Length == 7 && Lotti.Substring(0, 7) != "Lotti: "))
                                {
                                    altriDati[kk] = Lotti;
                                    kk++;
                                    ii++;
                                    Lotti = string.Empty;
                                }
                            }
                        }
                    }
                    // Serial numbers share entries. The buffer starts with the 11-character
                    // "Matricole: " prefix, numbers are joined with " - ", and a full buffer is
                    // emitted before it would exceed 60 characters. For example, A1 and B2 give
                    // "Matricole: A1 - B2".
                    string Matricole = "Matricole: ";
                    foreach (var movimentazionesingola in movimentazionearticolo1.Where(x => x.Matricola != null))
                    {
                        if (Matricole.Length + 3 + movimentazionesingola.Matricola.Trim().Length > 60)
                        {
                            altriDati[kk] = Matricole;
                            kk++;
                            ii++;
                            Matricole = string.Empty;
                        }
                        if (Matricole.Length > 11) Matricole += " - ";
                        Matricole += movimentazionesingola.Matricola.Trim();
                    }
                    if (!string.IsNullOrEmpty(Matricole))
                    {
                        // As with expiry dates, a buffer holding only the "Matricole: " prefix is
                        // dropped, and anything else becomes a final entry.
                        if (Matricole.Length != 11
                            || (Matricole.Length == 11 && Matricole.Substring(0, 11) != "Matricole: "))
                        {
                            altriDati[kk] = Matricole;
                            kk++;
                            ii++;
                            Matricole = string.Empty;
                        }
                    }
                }
            }

            // The declaration-of-intent protocol is added only when every CliforFE exemption field
            // is set, the protocol is exactly 23 characters long, and the document date falls
            // within the exemption period in 2022 or later. This check does not depend on
            // articolo, so it can add an entry even when articolo is null.
            if (!CliforFE.InizioEsenzioneIva.IsNullOrZero() && !CliforFE.FineEsenzioneIva.IsNullOrZero() &&
                !string.IsNullOrEmpty(CliforFE.NumeroEsenzioneIva) && !CliforFE.DataEsenzioneIva.IsNullOrZero() &&
                !string.IsNullOrEmpty(CliforFE.ProtocolloEsenzioneIva) && CliforFE.ProtocolloEsenzioneIva.Length == 23 &&
                datadocumento >= CliforFE.InizioEsenzioneIva && datadocumento <= CliforFE.FineEsenzioneIva
                && datadocumento.Year >= 2022)
            {
                ii++;
                confirmato = true;
            }
            // A row with FETipodato contributes one more typed reference entry. It is counted here
            // and written last.
            if (articolo != null && !string.IsNullOrEmpty(articolo.FETipodato)) ii++;

            if (ii != 0)
            {
                // The array is sized from the count and then filled in the same order as the
                // count. An entry counted but not written leaves a null slot, and an entry written
                // but not counted overflows the array.
                dettagliorigo.AltriDatiGestionali = new FatturazioneElettronica.ClasseFE122.AltriDatiGestionaliType[ii];
                ii = 0;
                if (articolo != null)
                {
                    if (articolomagazzino != null && !string.IsNullOrEmpty(articolomagazzino.NomeScientifico))
                    {
                        dettagliorigo.AltriDatiGestionali[ii] = AltriDati122("NOMESCIENT", articolomagazzino.NomeScientifico, null, null);
                        ii++;
                    }
                    if (!string.IsNullOrEmpty(Misure))
                    {
                        dettagliorigo.AltriDatiGestionali[ii] = AltriDati122("Misure", Misure, null, null);
                        ii++;
                    }
                    // All 100 buffer slots are scanned, and the empty ones are skipped. Every
                    // description piece is sent with the fixed label " - Descr".
                    for (int ll = 0; ll < descrizioniaggiuntive.Length; ll++)
                    {
                        if (!string.IsNullOrEmpty(descrizioniaggiuntive[ll]))
                        {
                            dettagliorigo.AltriDatiGestionali[ii] = AltriDati122(" - Descr", descrizioniaggiuntive[ll], null, null);
                            ii++;
                        }
                    }
                    // The label carries over between entries. A continuation line that lost bridator
                    // prefix when it was split keeps the label of the entry before it.
                    string cambiaetichetta = string.Empty;
                    for (int ll = 0; ll < altriDati.Length; ll++)
                    {
                        string riferimento = altriDati[ll];
                        if (!string.IsNullOrEmpty(riferimento))
                        {
                            // Lotti, Scadenze and Matricole entries keep their prefix in the text
                            // and only set the label. The CODICEFAO, ORIGINEFAO and MODPESCA
                            // prefixes are removed from the text and become the label. The checks
                            // need the text to be longer than the prefix, so a bare prefix sets no
                            // label.
                            if (riferimento.Length > 7 && riferimento.Substring(0, 7) == "Lotti: ") cambiaetichetta = "Lotti";
                            else if (riferimento.Length > 10 && riferimento.Substring(0, 10) == "Scadenze: ") cambiaetichetta = "Scadenze";
                            else if (riferimento.Length > 10 && riferimento.Substring(0, 10) == "Matricole:") cambiaetichetta = "Matricole";
                            else if (riferimento.Length > 10 && riferimento.Substring(0, 10) == "CODICEFAO:")
                            {
                                cambiaetichetta = "CODICEFAO";
                                riferimento = riferimento.Replace("CODICEFAO:", "");
                            }
                            else if (riferimento.Length > 11 && riferimento.Substring(0, 11) == "ORIGINEFAO:")
                            {
                                cambiaetichetta = "ORIGINEFAO";
                                riferimento = riferimento.Replace("ORIGINEFAO:", "");
                            }
                            else if (riferimento.Length > 9 && riferimento.Substring(0, 9) == "MODPESCA:")
                            {
                                cambiaetichetta = "MODPESCA";
                                riferimento = riferimento.Replace("MODPESCA:", "");
                            }
                            // The label can still be empty here. That happens when the first entry
                            // has no recognised prefix, such as a serial continuation that follows
                            // no other entry.
                            dettagliorigo.AltriDatiGestionali[ii] = AltriDati122(cambiaetichetta, riferimento, null, null);
                            ii++;
                        }
                    }
                }
                if (confirmato == true)
                {
                    // The 23-character protocol is split into its first 17 characters and its last
                    // 6 characters with a "/" between them. The result is a 24-character reference
                    // under the label "AswDichInt".
                    string protocollo = CliforFE.ProtocolloEsenzioneIva.Substring(0, 17) + "/" + CliforFE.ProtocolloEsenzioneIva.Substring(17, 6);
                    dettagliorigo.AltriDatiGestionali[ii] = AltriDati122("AswDichInt", protocollo, null, null);
                    ii++;
                }

                if (articolo != null && !string.IsNullOrEmpty(articolo.FETipodato))
                {
                    string riferimentonumerico = string.Empty;
                    // The numeric reference is passed as text. It is empty when
                    // FERiferimentoNumero is null or zero, and FETipodato itself becomes the label
                    // of the entry.
                    if (!articolo.FERiferimentoNumero.IsNullOrZero()) riferimentonumerico = articolo.FERiferimentoNumero.Value.ToString();
                    dettagliorigo.AltriDatiGestionali[ii] = AltriDati122(articolo.FETipodato, articolo.FERiferimentoTesto, riferimentonumerico, articolo.FERiferimentoData);
                    ii++;
                }
            }
        }
    }
}
