/*
 * Writes the recipient records of one azienda for the year in AnnoRedditi, handing each one to
 * scrivirecord together with file770. A single provider call supplies headers, detail lines and
 * annotations. Headers are grouped by IdDestinazioneDel770 in order of first appearance and taken
 * by Progressivo inside each group. For each header, intestarigo starts a G row and infofloppy
 * receives the DA personal fields. Every detail line with the same Progressivo then adds DB, DC
 * and DD fields indexed by its Rigo, and annotation codes are added on Rigo 1. StringaStampa and
 * cfpercipiente are set per header, and recorddati is passed to scrivirecord.
 */
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using GestioneAnagrafica.Model;
using Libreria;
using DichiarazioniAnnuali.Model;

namespace DichiarazioniAnnuali.VVModel
{

    public partial class DichiarazioniAnnualiVVM: ZENRELORModel
    {

        /// <summary>
        /// Takes the azienda whose recipients are written and an open StreamWriter that receives
        /// each finished record through scrivirecord. The method neither opens nor closes file770,
        /// so the caller owns it. The year comes from the AnnoRedditi member, not from a parameter.
        /// It is passed to both GetDatiStampa and GetDatiAnagraficiPercipiente, so both reads use
        /// the same year. Nothing is returned. An exception from the provider, the date parsing or
        /// the reflection steps leaves the method part way, after zero or more records have already
        /// gone to scrivirecord.
        /// </summary>
        private void FileTelematicoLD2015(Aziende azienda, StreamWriter file770)
        {
            // The three collections are filled through out parameters of a single provider call,
            // so they are declared without initial values. testate770 holds the recipient headers
            // and dettagli770 the lines tied to them by Progressivo. annotazioni holds codes that
            // are written on each detail whose Rigo is 1.
            ObservableCollection<Ldtestata770> testate770;
            ObservableCollection<Lddettaglio770> dettagli770;
            ObservableCollection<Annotazioni770> annotazioni;
            // The two null arguments are passed as given, and the azienda and AnnoRedditi select
            // the data. All three collections are read from here on and never reloaded in this
            // method, so every header, detail and annotation written comes from this one call.
            provider.GetDatiStampa(azienda, null, null, AnnoRedditi,
              out testate770,
              out dettagli770,
              out annotazioni);
            // Declared outside both loops. It is reset at the start of each group and overwritten
            // for every header, and nothing after the loops reads it.
            PercipienteStampa ana = null;
            // Distinct predecessor ids across all headers. A null id stands for recipients of the
            // company itself and forms bridator own group. Recipients are processed one group at a
            // time, in the order the ids first appear.
            var ldtestata770 = new ObservableCollection<int?>(testate770.Select(x => x.IdDestinazioneDel770).Distinct());

            // One pass runs per distinct IdDestinazioneDel770 value. Because equality on int? is
            // lifted, the null group matches headers whose id is null. For ids [null, 7, null, 9]
            // the list is [null, 7, 9], so three groups run, the null one first, and it carries
            // two headers.
            foreach (var idestinto in ldtestata770)
            {

                // Clears the recipient from the previous group, so a header in this group never
                // sees a value fetched for another group.
                ana = null;

                // Takes the headers of the current group only, sorted by Progressivo ascending, so
                // records reach scrivirecord in that order inside a group. A group holding
                // Progressivo 3, 1 and 2 writes 1, 2, 3. Groups themselves follow first appearance
                // in testate770, so the output as a whole is not sorted by Progressivo across
                // groups.
                foreach (var progressivo in testate770.Where(x => x.IdDestinazioneDel770 == idestinto)
                    .OrderBy(x => x.Progressivo))
                {
                    // Copied once per header and passed to every infofloppy call for this
                    // recipient, across the DA fields and all the DB, DC and DD fields of each
                    // detail line. All of one recipient's fields therefore share this number,
                    // which is also the value given to intestarigo.
                    int serialePartner = progressivo.Progressivo;
                    // Fetched separately for each header from IdAnagrafica and the same
                    // AnnoRedditi as the bulk read. Two headers with the same IdAnagrafica cause
                    // two separate fetches.
                    ana = provider.GetDatiAnagraficiPercipiente(progressivo.IdAnagrafica, AnnoRedditi);
                    // Joins the literal prefix with the RagionprineVane of the azienda and of the
                    // recipient. It is assigned, not appended, so after the loops it holds the
                    // text for the last header processed. When there are no headers, it keeps
                    // whatever it held before.
                    StringaStampa = "Creazione record di tipo G del volume " + azienda.RagionprineVane + " " + ana.RagionprineVane;
                    //Record di tipo G
                    cfpercipiente = ana.CodiceFiscale;
                    intestarigo("G", azienda.CodiceFiscale, progressivo.Progressivo);
                    //record tipo D campo 1 conguaglio estint

                    if (idestinto != null)
                        infofloppy("DA", azienda.CodiceFiscale, serialePartner, 0, 0, "CF", this.provider.GetCodiceFiscaleEstinto(idestinto));

                    //record tipo D campo 1 codicefiscale

                    infofloppy("DA", azienda.CodiceFiscale, serialePartner, 1, 1, "CF", ana.CodiceFiscale);
                    infofloppy("DA", azienda.CodiceFiscale, serialePartner, 1, 2, "AN", ana.Cognome);
                    infofloppy("DA", azienda.CodiceFiscale, serialePartner, 1, 3, "AN", ana.Nome);
                    infofloppy("DA", azienda.CodiceFiscale, serialePartner, 1, 4, "AN", ana.Sesso);
                    // Field 5 is written only when DataNascita has text. A null or empty value
                    // leaves the field out rather than sending a default date.
                    if (!String.IsNullOrEmpty(ana.DataNascita))
                    {
                        // Reads DataNascita by fixed positions: the day from characters 0 and 1,
                        // the month from 3 and 4, and the year from 6 to the end. For "25/03/1980"
                        // the parts are 25, 3 and 1980. A non-numeric part makes Convert.ToInt16
                        // throw FormatException, and "31/02/1980" makes the DateTime constructor
                        // throw ArgumentOutOfRangeException. A string of six characters or fewer
                        // leaves an empty or missing year and also throws, and any of these ends
                        // the method.
                        var Datanas = new DateTime(Convert.ToInt16(ana.DataNascita.Substring(6)),
                            Convert.ToInt16(ana.DataNascita.Substring(3, 2)), Convert.ToInt16(ana.DataNascita.Substring(0, 2)));
                        // Passed as a DateTime with the DT format code. The characters at
                        // positions 2 and 5 are never read, so "25-03-1980" and "25/03/1980" give
                        // the same value.
                        infofloppy("DA", azienda.CodiceFiscale, serialePartner, 1, 5, "DT", Datanas);
                    }

                    // Fields 6 and 7 come from ana, but field 8 switches to the header's
                    // CategorieParticolari. One DA block therefore mixes values from the recipient
                    // data and from the header.
                    infofloppy("DA", azienda.CodiceFiscale, serialePartner, 1, 6, "AN", ana.ComuneNascita);
                    infofloppy("DA", azienda.CodiceFiscale, serialePartner, 1, 7, "PN", ana.ProvinciaNascita);
                    infofloppy("DA", azienda.CodiceFiscale, serialePartner, 1, 8, "AN", progressivo.CategorieParticolari);
                    // Field 9 depends on two conditions. With a non-null group id and no
                    // EventiEccezionali, the literal "8" goes out with format N1. Otherwise
                    // EventiEccezionali is passed with format AN, even when it is null in the null
                    // group. So a header with id 7 and EventiEccezionali null gets "8", the same
                    // header in the null group gets null, and a header with a set value always
                    // keeps its own.
                    if (idestinto != null && progressivo.EventiEccezionali == null)
                        infofloppy("DA", azienda.CodiceFiscale, serialePartner, 1, 9, "N1", "8");
                    else
                        infofloppy("DA", azienda.CodiceFiscale, serialePartner, 1, 9, "AN", progressivo.EventiEccezionali);

                    // The numbering jumps from 9 to 20, so DA fields 10 to 19 are never written
                    // here. The three AnnoPrecedente values come before the three AnnoSuccessivo
                    // values, each as AN.
                    infofloppy("DA", azienda.CodiceFiscale, serialePartner, 1, 20, "AN", ana.ComuneAnnoPrecedente);
                    infofloppy("DA", azienda.CodiceFiscale, serialePartner, 1, 21, "AN", ana.ProvAnnoPrecedente);
                    infofloppy("DA", azienda.CodiceFiscale, serialePartner, 1, 22, "AN", ana.IstatAnnoPrecedente);
                    // The AnnoSuccessivo trio mirrors the one before it on fields 23 to 25 and
                    // closes the DA block. ProvAnnoSuccessivo goes out as AN, while
                    // ProvinciaNascita above uses PN.
                    infofloppy("DA", azienda.CodiceFiscale, serialePartner, 1, 23, "AN", ana.ComuneAnnoSuccessivo);
                    infofloppy("DA", azienda.CodiceFiscale, serialePartner, 1, 24, "AN", ana.ProvAnnoSuccessivo);
                    infofloppy("DA", azienda.CodiceFiscale, serialePartner, 1, 25, "AN", ana.IstatAnnoSuccessivo);


                    // Details are selected by Progressivo alone and ordered by Rigo ascending;
                    // IdDestinazioneDel770 plays no part in this match. The query is deferred, so
                    // it runs when the loop below starts, against dettagli770 as it stands then.
                    var d770 = dettagli770.Where(x => x.Progressivo == progressivo.Progressivo)
                        .OrderBy(x => x.Rigo);

                    // Every field in this loop uses the detail's Rigo as its line index. Two
                    // details with the same Rigo for one recipient would therefore pass the same
                    // kind, line and field numbers twice.
                    foreach (var dett in d770)
                    {

                        // Read once and reused as the line argument of every DB, DC and DD call
                        // below. It also decides whether the annotation block runs.
                        var rigo = dett.Rigo;
                        // DB fields 1 to 26 run without a gap. They mix VP amounts with the N1
                        // TipoRapporto and the N3 day counts at 6 and 7.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 1, "VP", dett.RedditiDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 2, "N1", dett.TipoRapporto);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 3, "VP", dett.RedditiPensione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 4, "VP", dett.RedditiAssimilati);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 5, "VP", dett.AssegniConiuge);

                        // Caps the value at 365 before it is passed: 400 becomes 365, while 365
                        // and 120 pass unchanged. If GiorniDetrazioni is nullable, a null compares
                        // false and passes through as null.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 6, "N3",
                            dett.GiorniDetrazioni > 365 ? (short)365 : dett.GiorniDetrazioni);

                        // GiorniPensione shares the N3 format with field 6 but is passed without
                        // the 365 cap.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 7, "N3",
                            dett.GiorniPensione);
                        // The dates at 8 and 9 use DT like DataNascita in the DA block. Here they
                        // are passed as the detail holds them, with no parsing from text in this
                        // method.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 8, "DT", dett.DataInizioRapportoLavoro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 9, "DT", dett.DataFineRapportoLavoro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 10, "CB", dett.swInterruzioneRapporto);
                        // Fields 11 to 26 are all VP amounts taken one to one from the detail
                        // properties. Where a value lands depends on the number in its call, not
                        // on where the call sits in the code.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 11, "VP", dett.RitenuteIrpef);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 12, "VP", dett.AddizionaleRegionale);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 13, "VP", dett.AddizionaleRegionaleAnnoPrecedente);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 14, "VP", dett.AddizionaleRegionaleRapportiCessati);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 15, "VP", dett.AddizionaleComunaleSaldoAnnoPrecedente);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 16, "VP", dett.AddizionaleComunaleAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 17, "VP", dett.AddizionaleComunaleSaldo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 18, "VP", dett.AddizionaleComunaleRapportiCessati);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 19, "VP", dett.AddizionaleComunaleAccontoAnnoSuccessivo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 20, "VP", dett.RitenuteIrpefSospese);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 21, "VP", dett.AddizionaleRegionaleSospesa);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 22, "VP", dett.AddizionaleRegionaleSospesaPerTrattenute);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 23, "VP", dett.AddizionaleComunaleSospesaAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 24, "VP", dett.AddizionaleComunaleSospesaSaldo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 25, "VP", dett.AddizionaleComunaleSospesaTratSaldo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 26, "VP", dett.AddizionaleComunaleSospesaTratAcconto);
                        // Numbering resumes at 31 after 26, leaving 27 to 30 unwritten. Fields 31
                        // to 45 hold the amounts without Coniuge, and after a further gap at 46 to
                        // 50 the Coniuge amounts follow from 51.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 31, "VP", dett.PrimoAccontoIrpef);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 32, "VP", dett.SecondoAccontoIrpef);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 33, "VP", dett.AccontoAddizionaleComunale);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 34, "VP", dett.CedolareSeccaPrimaRataAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 35, "VP", dett.CedolareSeccaSecondaRataAcconto);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 36, "VP", dett.AccontiSospesi);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 37, "VP", dett.AccontoAddizionaleComunaleSospeso);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 38, "VP", dett.CedolareSeccaAccontiSospesi);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 39, "VP", dett.AssistenzaFiscaleSospesaSaldo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 40, "VP", dett.AssistenzaFiscaleSospesaRegionale);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 41, "VP", dett.AssistenzaFiscaleSospesaComunale);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 42, "VP", dett.AssistenzaFiscaleSospesaTassazioneSep);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 43, "VP", dett.ImpostaSostitutiva);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 44, "VP", dett.AssistenzaFiscaleSospesaCedolareLocaz);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 45, "VP", dett.AssistenzaFiscaleSospesaContribSolid);
                        // The Coniuge block 51 to 58 matches fields 31 to 38 one for one, so field
                        // n+20 is the Coniuge form of field n. Fields 39 to 45 have no Coniuge
                        // counterpart here.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 51, "VP", dett.PrimoAccontoIrpefConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 52, "VP", dett.SecondoAccontoIrpefConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 53, "VP", dett.AccontoAddizionaleComunaleConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 54, "VP", dett.CedolareSeccaPrimaRataAccontoConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 55, "VP", dett.CedolareSeccaSecondaRataAccontoConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 56, "VP", dett.AccontiSospesiConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 57, "VP", dett.AccontoAddizionaleComunaleSospesoConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 58, "VP", dett.CedolareSeccaAccontiSospesiConiuge);
                        // Fields 61 to 64 and 65 to 68 form two sets of four, the second using the
                        // Coniuge variants in the same order. Field n+4 therefore pairs with field
                        // n; for example, 65 pairs with 61.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 61, "VP", dett.CreditoIrpefNonRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 62, "VP", dett.CreditoRegionaleNonRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 63, "VP", dett.CreditoComunaleNonRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 64, "VP", dett.CreditoCedolareNonRimborsato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 65, "VP", dett.CreditoIrpefNonRimborsatoConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 66, "VP", dett.CreditoRegionaleNonRimborsatoConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 67, "VP", dett.CreditoComunaleNonRimborsatoConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 68, "VP", dett.CreditoCedolareNonRimborsatoConiuge);
                        // Six pairs of CodiceOnere and ImportoOnere fill 71 to 82, with the code
                        // on an odd number as NP and the amount on the next even number as VP.
                        // Pair k uses 69+2k for the code and 70+2k for the amount, so pair 4 lands
                        // on 77 and 78.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 71, "NP", dett.CodiceOnere1);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 72, "VP", dett.ImportoOnere1);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 73, "NP", dett.CodiceOnere2);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 74, "VP", dett.ImportoOnere2);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 75, "NP", dett.CodiceOnere3);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 76, "VP", dett.ImportoOnere3);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 77, "NP", dett.CodiceOnere4);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 78, "VP", dett.ImportoOnere4);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 79, "NP", dett.CodiceOnere5);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 80, "VP", dett.ImportoOnere5);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 81, "NP", dett.CodiceOnere6);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 82, "VP", dett.ImportoOnere6);
                        // A new range starts at 101 after 82 and runs without gaps to 127. Formats
                        // vary inside it (VP, N3, DA, N1, CF), so each call's format code has to
                        // stay with its field when the list is edited.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 101, "VP", dett.ImpostaLorda);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 102, "VP", dett.DetrazioniFamiliari);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 103, "VP", dett.DetrazioniFamiglieNumerose);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 104, "VP", dett.CreditoFamiglieNumerose);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 105, "VP", dett.CreditoFamiglieNumeroseNonRiconosciuto);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 106, "VP", dett.CreditoFamiglieNumeroseRecuperato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 107, "VP", dett.DetrazioniLavoroDipendente);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 108, "VP", dett.DetrazioniOneri);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 109, "VP", dett.DetrazioniCanoniLocazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 110, "VP", dett.CreditoPerCanoni);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 111, "VP", dett.CreditoPerCanoniNonRiconosciuto);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 112, "VP", dett.CreditoPerCanoniRecuperato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 113, "VP", dett.TotaleDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 114, "VP", dett.CreditoImpostaEstero);
                        // CodiceEstero as N3 and AnnoRedditoEstero as DA are the only fields
                        // between 107 and 118 that are not VP.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 115, "N3", dett.CodiceEstero);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 116, "DA", dett.AnnoRedditoEstero);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 117, "VP", dett.RedditoEstero);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 118, "VP", dett.ImpostaEstero);
                        // Two groups of four, 119 to 122 and 123 to 126, share one pattern: an N1
                        // code followed by three VP amounts. The second group is followed by the
                        // CF field at 127.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 119, "N1", dett.CodiceBonus);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 120, "VP", dett.BonusErogato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 121, "VP", dett.BonusNonErogato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 122, "VP", dett.BonusRecuperato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 123, "N1", dett.CodiceBonusAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 124, "VP", dett.BonusErogatoAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 125, "VP", dett.BonusNonErogatoAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 126, "VP", dett.BonusRecuperatoAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 127, "CF", dett.CodiceFiscaleBonusAltro);
                        // PrevidenzaComplementare is the only DB value in this method guarded by a
                        // null check and converted with ToString before the call. When it is null,
                        // field 141 is not written at all, while the neighbouring fields are
                        // passed without a check.
                        if (dett.PrevidenzaComplementare != null)
                            infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 141, "AN",
                                dett.PrevidenzaComplementare.ToString());
                        // Fields 142 to 154 follow without gaps. DataIscrizioneFondo at 145 is the
                        // one DT field in this run, and CodiceFiscFamiliareACarico at 154 is the
                        // one CF.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 142, "VP", dett.ContibutiPrevCompEsclPunti1e2);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 143, "VP", dett.ContibutiPrevCompNonEsclPunti1e2);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 144, "VP", dett.TFRDestinatoAFondo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 145, "DT", dett.DataIscrizioneFondo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 146, "VP", dett.ContibutiPrevCompPrimaOccupazAnno);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 147, "VP", dett.ContibutiPrevCompEccedenti);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 148, "VP", dett.ContibutiPrevCompPrimaOccupazTotale);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 149, "VP", dett.Differenziale);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 150, "VP", dett.AnniResidui);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 151, "VP", dett.PrevCompFamiliariACarico);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 152, "VP", dett.PrevCompFamiliariACaricoDedotti);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 153, "VP", dett.PrevCompFamiliariACaricoNonDedotti);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 154, "CF", dett.CodiceFiscFamiliareACarico);
                        // The range 161 to 166 mixes four VP amounts with a CN value and a CB
                        // switch. The CN format appears nowhere else in this method.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 161, "VP", dett.TotaleOneriEsclusiPunti1e2);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 162, "VP", dett.TotaleOneriNoEsclusiPunti1e2);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 163, "VP", dett.ContributiEntiAssistenzialiDedotti);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 164, "VP", dett.ContributiEntiAssistenzialiNonDedotti);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 165, "CN", dett.CodiceFiscaleEnti);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 166, "CB", dett.AssicurazioniSanitarie);
                        // Fields 171 to 186 run without gaps. GiorniMarittimi and PeriodoPensione
                        // use N3, the two RedditiEsenti values use AN, and AnnoBonusStockOption
                        // uses DA; the rest are VP.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 171, "VP", dett.ContributoSolidarieta);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 172, "VP", dett.ContributoSolidarietaSospeso);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 173, "VP", dett.ContrTrattPensRedditoNetto);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 174, "VP", dett.ContrTrattPensTrattenuto);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 175, "VP", dett.ContrTrattPensFrontalieri);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 176, "N3", dett.GiorniMarittimi);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 177, "VP", dett.AltriRedditi);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 178, "VP", dett.AbitazionePrincipale);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 179, "N3", dett.PeriodoPensione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 180, "AN", dett.RedditiEsentiCodice);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 181, "AN", dett.RedditiEsenti);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 182, "DA", dett.AnnoBonusStockOption);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 183, "VP", dett.EccedenzaBonusStockOption);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 184, "VP", dett.IrpefPost2802AnnoPrec);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 185, "VP", dett.IrpefPost2802);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 186, "VP", dett.IrpefDaVersare);
                        // Only fields 191 and 192 sit in this stretch before the jump to 201.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 191, "CB", dett.ApplicazioneMaggioreRitenuta);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 192, "AN", dett.CasiParticolari);
                        // Fields 201 to 205 give four VP amounts around one CB switch at 204. The
                        // same five-field shape returns for the Altro variants at 323 to 327.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 201, "VP", dett.IncrementoProdTotaleRedditi);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 202, "VP", dett.IncrementoProdTotaleRitenute);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 203, "VP", dett.IncrementoProdRitenuteSospese);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 204, "CB", dett.IncrementoProdVedereIstruzioni);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 205, "VP", dett.IncrementoProdRedditiNonImponibili);
                        // Numbering restarts at 221 after 205. Fields 221 to 228 use integer
                        // numbers; then A29 and B29 stand where 229 would fall, and 230 to 232 go
                        // back to integers.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 221, "VP", dett.TitoloImpostaTotaleRedditi);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 222, "VP", dett.TitoloImpostaTotaleRitenute);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 223, "VP", dett.TitoloImpostaTotaleIrpefSospesa);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 224, "NP", dett.TitoloImpostaCausale);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 225, "VP", dett.TitoloImpostaRedditiAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 226, "AN", dett.TitoloImpostaTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 227, "VP", dett.TitoloImpostaRitenuteAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 228, "VP", dett.TitoloImpostaRitenuteSospeseAltro);
                        // These two calls pass the field identifier as a string rather than an
                        // int, so infofloppy takes both forms. The A and B prefixes split the
                        // position 29 between the Anni and the Mesi property.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "A29", "N2", dett.TitoloImpostaAnniPartecipazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "B29", "N2", dett.TitoloImpostaMesiPartecipazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 230, "PC", dett.TitoloImpostaAliquota);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 231, "PC", dett.TitoloImpostaAnticReintegrate);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 232, "CF", dett.TitoloImpostaCodiceFiscale);
                        // The LSU block 241 to 246 has six VP fields. The same six, in the same
                        // order, appear again with Altro names at 328 to 333.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 241, "VP", dett.LSUQuotaEsente);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 242, "VP", dett.LSUQuotaImponibile);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 243, "VP", dett.LSURitenuteIrpef);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 244, "VP", dett.LSUAddizionaleRegionale);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 245, "VP", dett.LSUIrpefSospesa);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 246, "VP", dett.LSUAddizionaleRegionaleSospesa);
                        // TassSeparata values take 261 to 272. Within them 265 and 271 use DA and
                        // 272 uses CF, while all the others are VP.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 261, "VP", dett.TassSeparataCompensiDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 262, "VP", dett.TassSeparataCompensiNoDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 263, "VP", dett.TassSeparataRitenute);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 264, "VP", dett.TassSeparataRitenuteSospese);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 265, "DA", dett.TassSeparataAnnoSuccessione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 266, "VP", dett.TassSeparataCompensiAltroDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 267, "VP", dett.TassSeparataCompensiAltroNoDetrazioni);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 268, "VP", dett.TassSeparataRitentuteAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 269, "VP", dett.TassSeparataRitentuteAltroSospese);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 270, "VP", dett.TassSeparataDetrazioniAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 271, "DA", dett.TassSeparataPeriodoImpostaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 272, "CF", dett.TassSeparataCodiceFiscaleAltro);
                        // From 301 to 333 the fields run without gaps. 305 is CF, 306 and 307 are
                        // N1 codes, 326 is CB, and the rest are VP.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 301, "VP", dett.RedditoCompresoPunto1);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 302, "VP", dett.RedditoCompresoPunto3);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 303, "VP", dett.RedditoCompresoPunto4);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 304, "VP", dett.RedditoCompresoPunto5);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 305, "CF", dett.CodiceFiscaleAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 306, "N1", dett.TipoPassaggio);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 307, "N1", dett.TipoReddito);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 308, "VP", dett.RedditoConguagliato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 309, "VP", dett.RedditoConguagliato3);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 310, "VP", dett.RedditoConguagliato4);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 311, "VP", dett.RedditoConguagliato5);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 312, "VP", dett.StraordinarioConguagliato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 313, "VP", dett.RitenuteAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 314, "VP", dett.ImpostaSostitutivaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 315, "VP", dett.AddizionaleRegionaleAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 316, "VP", dett.AddizionaleComunaleAccontoAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 317, "VP", dett.AddizionaleComunaleSaldoAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 318, "VP", dett.RitenuteSospeseAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 319, "VP", dett.ImpostaSostitutivaSospesaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 320, "VP", dett.AddizionaleRegionaleSospesaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 321, "VP", dett.AddizionaleComunaleSospesaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 322, "VP", dett.AddizionaleComunaleAccontoSospesaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 323, "VP", dett.IncrementoProdRedditiAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 324, "VP", dett.IncrementoProdRitenuteAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 325, "VP", dett.IncrementoProdRitenuteSospeseAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 326, "CB", dett.IncrementoProdVedereIstruzioniAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 327, "VP", dett.IncrementoProdRedditiNonImpAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 328, "VP", dett.LSUQuotaEsenteAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 329, "VP", dett.LSUQuotaImponibileAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 330, "VP", dett.LSURitenuteIrpefAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 331, "VP", dett.LSUAddizionaleRegionaleAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 332, "VP", dett.LSUIrpefSospesaAltro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 333, "VP", dett.LSUAddizionaleRegionaleSospesaAltro);
                        // The TFR numbering starts at 401 and runs through 514. String identifiers
                        // replace the numbers 420 to 422, 435 to 437, 457 to 459, 475, 483, 496
                        // and 497.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 401, "VP", dett.TFRSommeAnno);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 402, "VP", dett.TFRAccontiAnno);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 403, "VP", dett.TFRDetrazioniAnno);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 404, "VP", dett.TFRRitenuteAnno);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 405, "VP", dett.TFRRitenuteSospeseAnno);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 406, "VP", dett.TFRRitenuteAnniPrecedenti);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 407, "VP", dett.TFRRitenuteAnniPrecedentiSospese);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 408, "VP", dett.TFRQuoteSpettanti2122);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 409, "VP", dett.TFRAccantonamentoAl2000);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 410, "VP", dett.TFRAccantonamentoDal2001);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 411, "VP", dett.TFRVersatoAlFondoAl2000);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 412, "VP", dett.TFRVersatoAlFondoDal2001);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 413, "VP", dett.TFRVersatoAlFondoDal2007);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 414, "DT", dett.TFRDataInizioRapportoLavoro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 415, "DT", dett.TFRDataCessazioneRapportoLavoro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 416, "VP", dett.TFRQuotaEccedente);
                        // TFRGiorniSospensione goes out with NP, unlike the N3 day counts at 6 and
                        // 7.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 417, "NP", dett.TFRGiorniSospensione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 418, "CB", dett.TFRswTempoDeterminato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 419, "CF", dett.TFRCodiceFiscaleOperazioniStraordinarie);
                        // In these three pairs the Anni or Anno property goes on the A identifier
                        // with NP and the Mesi property on the B identifier with N2. The pairs at
                        // A57 to B59 use N2 on both sides.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "A20", "NP", dett.TFRAnniCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "B20", "N2", dett.TFRMesiCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "A21", "NP", dett.TFRAnnoConvenzionale);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "B21", "N2", dett.TFRMesiConvenzionale);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "A22", "NP", dett.TFRAnniPartTime);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "B22", "N2", dett.TFRMesiPartTime);
                        // After the pairs, numbering resumes at 423 with a PC value. Fields 426
                        // and 427 use NP, and 429 and 433 use DA.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 423, "PC", dett.TFRPercentualePartTime);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 424, "VP", dett.TFRIndennitaEquipollenteErogata);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 425, "AN", dett.TFRTitoloIndennitaEquipollenteErogata);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 426, "NP", dett.TFRIndennitaEquipollenteRata);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 427, "NP", dett.TFRIndennitaEquipollenteTipoRata);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 428, "VP", dett.TFRIndennitaEquipollenteAnniPrecedenti);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 429, "DA", dett.TFRIndennitaEquipollAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 430, "VP", dett.TFRAltreIndennitaErogate);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 431, "AN", dett.TFRAltreIndennitaErogateTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 432, "VP", dett.TFRAltreIndennitaErogateAnniPrecedenti);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 433, "DA", dett.TFRAltreIndennitaAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 434, "CF", dett.TFRAltreIndennitaCodFiscaleSostituto);
                        // The 2000 group repeats the three-pair shape, with NP on A and N2 on B,
                        // before continuing with integers from 438 to 453.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "A35", "NP", dett.TFR2000IndEquipAnniCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "B35", "N2", dett.TFR2000IndEquipMesiCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "A36", "NP", dett.TFR2000IndEquipAnniConvenzionali);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "B36", "N2", dett.TFR2000IndEquipMesiConvenzionali);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "A37", "NP", dett.TFR2000IndEquipAnniPartTime);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "B37", "N2", dett.TFR2000IndEquipMesiiPartTime);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 438, "PC", dett.TFR2000IndEquipPercentualePartTime);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 439, "VP", dett.TFR2000IndEquipAmmontareMaturato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 440, "VP", dett.TFR2000IndEquipAmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 441, "AN", dett.TFR2000IndEquipAmmontareErogatoTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 442, "NP", dett.TFR2000IndEquipRata);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 443, "NP", dett.TFR2000IndEquipTipoRata);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 444, "NP", dett.TFR2000IndEquipAmmontareErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 445, "DA", dett.TFR2000IndEquipAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 446, "VP", dett.TFR2000IndEquipAmmontareDestinatoAFondo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 447, "PC", dett.TFR2000IndEquiPercentualeDestinatoAFondo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 448, "VP", dett.TFR2000IndEquipRiduzioniFondo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 449, "VP", dett.TFR2000AltreIndenAmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 450, "AN", dett.TFR2000AltreIndenAmmontareErogatoTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 451, "VP", dett.TFR2000AltreIndenAmmontErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 452, "DA", dett.TFR2000AltreIndenAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 453, "CF", dett.TFR2000AltreIndenCodFiscSostituto);
                        // Fields 454 and 455 are CB switches and 456 is a CF. The 2001 pairs that
                        // follow use N2 on both the A and the B side.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 454, "CB", dett.TFR2001DatoreLavoro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 455, "CB", dett.TFR2001FondoTesoreria);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 456, "CF", dett.TFR2001CFDatoreLavoro);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "A57", "N2", dett.TFR2001IndEquipAnniCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "B57", "N2", dett.TFR2001IndEquipMesiCommisurazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "A58", "N2", dett.TFR2001IndEquipAnniConvenzionali);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "B58", "N2", dett.TFR2001IndEquipMesiiConvenzionali);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "A59", "N2", dett.TFR2001IndEquipAnniPartTime);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "B59", "N2", dett.TFR2001IndEquipMesiPartTime);
                        // Fields 460 to 473 continue the 2001 group. 463 and 470 are AN, 464 to
                        // 466 are NP, 467 and 472 are DA, and 473 is CF.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 460, "PC", dett.TFR2001IndEquipPercentualePartTime);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 461, "VP", dett.TFR2001IndEquipImportoMaturato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 462, "VP", dett.TFR2001IndEquipAmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 463, "AN", dett.TFR2001IndEquipAmmontareErogatoTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 464, "NP", dett.TFR2001IndEquipAmmontareErogRata);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 465, "NP", dett.TFR2001IndEquipAmmontareErogTipoRata);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 466, "NP", dett.TFR2001IndEquipAmmontErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 467, "DA", dett.TFR2001IndEquipAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 468, "VP", dett.TFR2001IndEquipAmmontareDestinatoFondo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 469, "VP", dett.TFR2001AltreIndenAmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 470, "AN", dett.TFR2001AltreIndenAmmontareErogatoTitoli);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 471, "VP", dett.TFR2001AltreIndenAmmontarErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 472, "DA", dett.TFR2001AltreIndenAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 473, "CF", dett.TFR2001IncentivoEsodoCodFiscSostituto);
                        // The FormaCapitale block opens with an N1 value at 474, then the pair A75
                        // and B75, then 476 to 482. The pair A83 and B83 for the 2001 values
                        // follows, then 484 to 491.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 474, "N1", dett.FormaCapitaleNaturaIscritto);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "A75", "N2", dett.FormaCapitaleAnniContribuzione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "B75", "N2", dett.FormaCapitaleMesiContribuzione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 476, "VP", dett.FormaCapitaleAmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 477, "AN", dett.FormaCapitaleAmmontareErogatoTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 478, "VP", dett.FormaCapitaleAmmontareErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 479, "DA", dett.FormaCapitaleAnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 480, "CF", dett.FormaCapitaleCodiceFiscaleSostituto);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 481, "NP", dett.FormaCapitaleCasella478);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 482, "VP", dett.FormaCapitaleTFRDestinatoFondo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "A83", "N2", dett.FormaCapitale2001AnniContribuzione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "B83", "N2", dett.FormaCapitale2001MesiContribuzione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 484, "VP", dett.FormaCapitale2001AmmontareErogato);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 485, "AN", dett.FormaCapitale2001AmmontareErogatoTitolo);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 486, "VP", dett.FormaCapitale2001AmmontErogatoAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 487, "DA", dett.FormaCapitale2001AnnoUltimaErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 488, "VP", dett.FormaCapitale2001RedditiGiaAssoggettati);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 489, "CB", dett.FormaCapitale2001VecchiIscritti);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 490, "VP", dett.FormaCapitaleRetribuzioneBiennio);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 491, "PC", dett.FormaCapitaleAliquota);
                        // Fields 492 to 511 carry the TFRRapportiCessati and TFRDatiRiepilogativi
                        // values. Two string-identified pairs sit among them at A96/B96 and
                        // A97/B97.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 492, "VP", dett.TFRRapportiCessatiErogazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 493, "VP", dett.TFRRapportiCessatiTotaleImponibile);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 494, "VP", dett.TFRDatiRiepilogativiRedditoRiferimento);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 495, "CB", dett.TFRDatiRiepilogativiVedereIstruzioni);
                        // Unlike the other A/B pairs, these send a PC value on A and an AN value
                        // on B rather than two numbers.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "A96", "PC", dett.TFRDatiRiepilogativiAliquota1);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "B96", "AN", dett.TFRDatiRiepilogativiClausola1);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "A97", "PC", dett.TFRDatiRiepilogativiAliquota2);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "B97", "AN", dett.TFRDatiRiepilogativiClausola2);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 498, "VP", dett.TFRDatiRiepilogativiRiduzioni);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 499, "VP", dett.TFRDatiRiepilogativiTotaleImponibile);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 500, "VP", dett.TFRDatiRiepilogativiImpostaComplessiva);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 501, "VP", dett.TFRDatiRiepilogativiDetrazioniImposta);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 502, "VP", dett.TFRDatiRiepilogativiDetrazioni200308);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 503, "VP", dett.TFRDatiRiepilogativiRitenuteAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 504, "VP", dett.TFRDatiRiepilogativiRitenAnniPrecSospese);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 505, "VP", dett.TFRDatiRiepilogativiRitenute);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 506, "VP", dett.TFRDatiRiepilogativiRitenuteSospese);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 507, "VP", dett.TFRDatiRiepilogativiImportoTassOrdinaria);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 508, "VP", dett.TFRDatiRiepilogativiTassOrdAnniPrec);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 509, "VP", dett.TFRDatiRiepilogativiCompensaz332003);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 510, "VP", dett.TFRDatiRiepilogativiCompensazPost2007);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 511, "VP", dett.TFRDatiRiepilogativiRivalAssoggettate);
                        // Fields 512 to 514 are the last DB fields before the annotation block:
                        // two CF values and a PC share.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 512, "CF", dett.CodiceFiscaleDipendenteDeceduto);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 513, "CF", dett.CodiceFiscaleAventeDiritto);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 514, "PC", dett.QuotaSpettanteIndennitaErogate);

                        #region annotazioni

                        // annotazioni comes from the read for the whole azienda and is not
                        // filtered by Progressivo, so every recipient gets the same codes, only on
                        // a detail whose Rigo is 1. A recipient without such a detail gets none,
                        // and one with two such details gets them twice.
                        if (rigo == 1)
                        {

                            // Despite bridator name, this is the next field number in the annotation
                            // range, not a year. The first annotation goes to field 601.
                            var anno = 601;

                            // The order of annotazioni as returned decides which codes fit under
                            // the cap.
                            foreach (var an in annotazioni)
                            {
                                // The check is >= 650, so the highest field written is 649 and at
                                // most 49 codes go out per detail. Using continue rather than
                                // break means later items are still visited but write nothing.
                                // With 60 annotations, 601 to 649 take the first 49 and the last
                                // 11 are passed over.
                                if (anno >= 650) continue;
                                // Each code is passed as AN with the current counter. Because the
                                // increment follows the write, the counter counts only written
                                // codes.
                                infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, anno, "AN", an.Codice);
                                anno += 1;
                            }

                        }

                        #endregion

                        // The family block starts at 701, after the 6xx annotation fields on Rigo
                        // 1 and right after 514 on any other line. Three Coniuge fields open it,
                        // followed by the PrimoFiglio group of seven that ends on 710.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 701, "CB", dett.FamiliariswConiuge);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 702, "CF", dett.FamiliariConiugeCodiceFiscale);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 703, "N2", dett.FamiliariConiugeMesiCarico);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 704, "CB", dett.FamiliariswPrimoFiglio);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 705, "CB", dett.FamiliariswPrimoFiglioDisabile);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 706, "CF", dett.FamiliariPrimoFiglioCodiceFiscale);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 707, "N2", dett.FamiliariPrimoFiglioMesiCarico);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 708, "N2", dett.FamiliariPrimoFiglioswMinore3anni);
                        // C09 takes the place of 709 in the sequence. Each later group does the
                        // same at C17, C25, C33, C41, C49, C57 and C65: every eighth number from
                        // 709 is sent as a C-prefixed string with PC.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "C09", "PC", dett.FamiliariPrimoFiglioPercDetrazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 710, "CB", dett.FamiliariPrimoFiglioPercDetraAlternativa);
                        // Each Altro group takes eight fields: three CB switches, a CF, two N2
                        // values, the PC value on the C identifier and a CB alternative. Counting
                        // the unsuffixed group as the first, group k starts at 703+8k, so the
                        // seventh group, with suffix 9, starts at 759.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 711, "CB", dett.FamiliariAltroswFiglio);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 712, "CB", dett.FamiliariAltroswAltroFamiliare);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 713, "CB", dett.FamiliariAltroswDisabile);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 714, "CF", dett.FamiliariAltroCodiceFiscale);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 715, "N2", dett.FamiliariAltroMesiCarico);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 716, "N2", dett.FamiliariAltroswMinore3Anni);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "C17", "PC", dett.FamiliariAltroPercDetrazione);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 718, "CB", dett.FamiliariAltroPercDetraAlternativa);
                        // After the unsuffixed group, the property suffixes run 4 to 9. The suffix
                        // is therefore not the group's position: suffix 4 is the second group and
                        // starts at 719.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 719, "CB", dett.FamiliariAltroswFiglio4);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 720, "CB", dett.FamiliariAltroswAltroFamiliare4);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 721, "CB", dett.FamiliariAltroswDisabile4);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 722, "CF", dett.FamiliariAltroCodiceFiscale4);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 723, "N2", dett.FamiliariAltroMesiCarico4);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 724, "N2", dett.FamiliariAltroswMinore3Anni4);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "C25", "PC", dett.FamiliariAltroPercDetrazione4);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 726, "CB", dett.FamiliariAltroPercDetraAlternativa4);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 727, "CB", dett.FamiliariAltroswFiglio5);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 728, "CB", dett.FamiliariAltroswAltroFamiliare5);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 729, "CB", dett.FamiliariAltroswDisabile5);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 730, "CF", dett.FamiliariAltroCodiceFiscale5);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 731, "N2", dett.FamiliariAltroMesiCarico5);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 732, "N2", dett.FamiliariAltroswMinore3Anni5);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "C33", "PC", dett.FamiliariAltroPercDetrazione5);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 734, "CB", dett.FamiliariAltroPercDetraAlternativa5);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 735, "CB", dett.FamiliariAltroswFiglio6);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 736, "CB", dett.FamiliariAltroswAltroFamiliare6);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 737, "CB", dett.FamiliariAltroswDisabile6);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 738, "CF", dett.FamiliariAltroCodiceFiscale6);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 739, "N2", dett.FamiliariAltroMesiCarico6);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 740, "N2", dett.FamiliariAltroswMinore3Anni6);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "C41", "PC", dett.FamiliariAltroPercDetrazione6);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 742, "CB", dett.FamiliariAltroPercDetraAlternativa6);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 743, "CB", dett.FamiliariAltroswFiglio7);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 744, "CB", dett.FamiliariAltroswAltroFamiliare7);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 745, "CB", dett.FamiliariAltroswDisabile7);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 746, "CF", dett.FamiliariAltroCodiceFiscale7);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 747, "N2", dett.FamiliariAltroMesiCarico7);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 748, "N2", dett.FamiliariAltroswMinore3Anni7);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "C49", "PC", dett.FamiliariAltroPercDetrazione7);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 750, "CB", dett.FamiliariAltroPercDetraAlternativa7);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 751, "CB", dett.FamiliariAltroswFiglio8);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 752, "CB", dett.FamiliariAltroswAltroFamiliare8);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 753, "CB", dett.FamiliariAltroswDisabile8);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 754, "CF", dett.FamiliariAltroCodiceFiscale8);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 755, "N2", dett.FamiliariAltroMesiCarico8);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 756, "N2", dett.FamiliariAltroswMinore3Anni8);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "C57", "PC", dett.FamiliariAltroPercDetrazione8);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 758, "CB", dett.FamiliariAltroPercDetraAlternativa8);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 759, "CB", dett.FamiliariAltroswFiglio9);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 760, "CB", dett.FamiliariAltroswAltroFamiliare9);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 761, "CB", dett.FamiliariAltroswDisabile9);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 762, "CF", dett.FamiliariAltroCodiceFiscale9);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 763, "N2", dett.FamiliariAltroMesiCarico9);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 764, "N2", dett.FamiliariAltroswMinore3Anni9);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, "C65", "PC", dett.FamiliariAltroPercDetrazione9);
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 766, "CB", dett.FamiliariAltroPercDetraAlternativa9);
                        // FamiiliariPercentualeFamiglieNumerose on 767 follows the last group.
                        // Apart from the three Coniuge fields at the start, it is the only family
                        // field outside the eight-field pattern.
                        infofloppy("DB", azienda.CodiceFiscale, serialePartner, rigo, 767, "PC", dett.FamiiliariPercentualeFamiglieNumerose);

                        #region Sezione C

                        // Section C switches to the DC kind with the same serialePartner and rigo,
                        // and numbers from 1 again. DC 1 and DB 1 are both written for the same
                        // line under different kinds. N10 is used only here, and N11 only for
                        // INAILPAT.
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 1, "N10",
                            dett.DatiPrevidenzialiMatricolaAzienda);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 2, "CB",
                            dett.DatiPrevidenzialiswINPS);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 3, "CB",
                            dett.DatiPrevidenzialiswAltroEnte);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 4, "VP",
                            dett.DatiPrevidenzialiImponibilePrevidenziale);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 5, "VP",
                            dett.DatiPrevidenzialiImponibileIVS);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 6, "VP",
                            dett.DatiPrevidenzialiContributiTrattenuti);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 7, "CB",
                            dett.DatiPrevidenzialiswTuttiMesiEMENS);
                        // Builds a twelve-character flag string with one character per month
                        // property, 01 to 12, in ascending order.
                        var mesiPrevidenziali = new StringBuilder();

                        // The bounds 1 to 12 with i.ToString("00") produce the property names
                        // ending 01 through 12. For i = 3 the name ends in 03.
                        for (var i = 1; i < 13; i++)
                        {
                            // Reflection reads each property by name. If a name is absent,
                            // GetProperty returns null and the GetValue call throws
                            // NullReferenceException. The as bool? cast turns a non-bool value
                            // into null, and both null and false append 0, so only true gives 1.
                            // Months 1 and 12 true and the rest false yield "100000000001".
                            if (dett.GetType().GetProperty("DatiPrevidenzialiswUniemens" + i.ToString("00"))
                                .GetValue(dett, null) as bool? == true) mesiPrevidenziali.Append("1");
                            else mesiPrevidenziali.Append("0");

                        }

                        // The whole string goes out as one CB12 field, unlike the single CB switch
                        // at field 7 before it.
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 8, "CB12",
                            mesiPrevidenziali.ToString());
                        // Fields 9 to 13 give the DatiPrevidCollaboratori amounts and a CB switch
                        // ahead of the second flag string at 14. This is the same sequence as 4 to
                        // 8: amounts, a switch, then a month string.
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 9, "VP",
                            dett.DatiPrevidCollaboratoriCompensi);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 10, "VP",
                            dett.DatiPrevidCollaboratoriContributiDovuti);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 11, "VP",
                            dett.DatiPrevidCollaboratoriContributiTratten);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 12, "VP",
                            dett.DatiPrevidCollaboratoriContributiVersati);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 13, "CB",
                            dett.DatiPrevidCollaboratoriswMesiTuttiEmens);

                        // Same twelve-flag construction as above, over the
                        // DatiPrevidenzialiswMesiCollab properties ending 01 to 12.
                        var mesiPrevidCollaboratori = new StringBuilder();

                        for (var i = 1; i < 13; i++)
                        {
                            // Same rules as the previous loop: an absent property throws, and any
                            // value other than true writes 0. Flags 6 to 12 true and 1 to 5 false
                            // yield "000001111111".
                            if (dett.GetType().GetProperty("DatiPrevidenzialiswMesiCollab" + i.ToString("00"))
                                .GetValue(dett, null) as bool? == true) mesiPrevidCollaboratori.Append("1");
                            else mesiPrevidCollaboratori.Append("0");

                        }

                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 14, "CB12",
                            mesiPrevidCollaboratori.ToString());
                        // The INPDAP fields run from 15 to 34. A19 stands where 19 would be and is
                        // the only string identifier in the DC kind; 18, 20 and 21 stay integers.
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 15, "CF",
                            dett.INPDAPCodiceFiscaleAmministrazione);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 16, "AN",
                            dett.INPDAPCodiceIdentificativo);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 17, "AN",
                            dett.INPDAPCodiceIdentificativoMEF);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 18, "NP", dett.INPDAPCassaPensionistica);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, "A19", "NP", dett.INPDAPCassaPrevidenziale);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 20, "NP", dett.INPDAPCassaCredito);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 21, "NP", dett.INPDAPCassaENPDEP);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 22, "DA", dett.INPDAPAnnoRiferimento);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 23, "VP", dett.INPDAPImponibilePensionistico);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 24, "VP", dett.INPDAPContributiPensionistici);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 25, "VP", dett.INPDAPImponibiliiTFS);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 26, "VP", dett.INPDAPContributiTFS);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 27, "VP", dett.INPDAPImponibileTFR);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 28, "VP", dett.INPDAPContributiTFR);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 29, "VP", dett.INPDAPImponibileCassaCredito);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 30, "VP", dett.INPDAPContributiCassaCredito);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 31, "VP", dett.INPDAPImponibileENPDEP);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 32, "VP", dett.INPDAPContributiENPDEP);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 33, "CB", dett.INPDAPUniemensTutti);

                        // The third twelve-flag string is built from the INPDAPUniemens properties
                        // ending 01 to 12. It follows the CB switch INPDAPUniemensTutti at 33.
                        var mesiINPDAP = new StringBuilder();

                        for (var i = 1; i < 13; i++)
                        {
                            // Same reflection rules as the two earlier loops; all twelve true
                            // yields "111111111111".
                            if (dett.GetType().GetProperty("INPDAPUniemens" + i.ToString("00"))
                                .GetValue(dett, null) as bool? == true) mesiINPDAP.Append("1");
                            else mesiINPDAP.Append("0");

                        }

                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 34, "CB12",
                            mesiINPDAP.ToString());
                        // The INAIL fields 35 to 40 close section C. The two INAIL dates use D4,
                        // not the DT used for dates in the DB kind.
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 35, "AN", dett.INAILQualifica);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 36, "N11", dett.INAILPAT);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 37, "D4", dett.INAILDataInizio);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 38, "D4", dett.INAILDataIFine);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 39, "AN", dett.INAILCodiceComune);
                        infofloppy("DC", azienda.CodiceFiscale, serialePartner, rigo, 40, "CB", dett.INAILPersonaleViaggiante);
                        #endregion

                        #region Sezione D

                        // Section D holds the tax-assistance adjustments. Field numbers are not
                        // contiguous (6, 10, 15, 19, 24 and others are skipped), so each number
                        // must match bridator position and not simply follow the previous one.
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 1, "N2", dett.SaldoIrpefAPDichMese);
                        // Up to field 96, each topic has a Dich set of four amounts followed by a
                        // Coniuge set of three, and the Coniuge side lacks the
                        // effettivamente-trattenuto style value. Fields 1 to 5 and 7 to 9 show the
                        // pattern, with the N2 Mese value on field 1 only.
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 2, "VP", dett.SaldoIrpefAPDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 3, "VP", dett.SaldoIrpefAPDichImpostaTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 4, "VP", dett.SaldoIrpefAPDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 5, "VP", dett.SaldoIrpefAPDichImportoEffetTrattenuto);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 7, "VP",
                            dett.SaldoIrpefAPConiugeImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 8, "VP", dett.SaldoIrpefAPConiugeImpostaTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 9, "VP", dett.SaldoIrpefAPConiugeInteressi);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 11, "VP",
                            dett.PrimaRataAccIrpefDichImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 12, "VP", dett.PrimaRataAccIrpefDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 13, "VP", dett.PrimaRataAccIrpefDichImpRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 14, "VP", dett.PrimaRataAccIrpefDichImpEffTrattenuto);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 16, "VP",
                            dett.PrimaRataAccIrpefConiugeImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 17, "VP", dett.PrimaRataAccIrpefConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 18, "VP", dett.PrimaRataAccIrpefConiugeImpRimborsato);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 20, "VP", dett.AddRegionaleAPDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 21, "VP", dett.AddRegionaleAPDichImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 22, "VP", dett.AddRegionaleAPDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 23, "VP", dett.AddRegionaleAPDichImportoEffTrattenuto);

                        // Where a set carries a code, it sits after its amounts. The CodiceRegione
                        // values at 25 and 30 use N2, and the CodiceComune values at 36, 41, 47
                        // and 52 use AN.
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 25, "N2", dett.AddRegionaleAPDichCodiceRegione);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 26, "VP",
                            dett.AddRegionaleAPConiugeImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 27, "VP", dett.AddRegionaleAPConiugeImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 28, "VP", dett.AddRegionaleAPConiugeInteressi);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 30, "N2", dett.AddRegionaleAPConiugeCodiceRegione);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 31, "VP", dett.SaldoAddComunAPDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 32, "VP", dett.SaldoAddComunAPDichImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 33, "VP", dett.SaldoAddComunAPDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 34, "VP", dett.SaldoAddComunAPDichImportoEffTratt);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 36, "AN", dett.SaldoAddComunAPDichCodiceComune);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 37, "VP",
                            dett.SaldoAddComunAPConiugeImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 38, "VP",
                            dett.SaldoAddComunAPConiugeImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 39, "VP", dett.SaldoAddComunAPConiugeInteressi);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 41, "AN", dett.SaldoAddComunAPConiugeCodiceComune);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 42, "VP",
                            dett.AccontoAddizComDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 43, "VP",
                            dett.AccontoAddizComDichImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 44, "VP", dett.AccontoAddizComDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 45, "VP", dett.AccontoAddizComDichImportoEffTratt);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 47, "AN",
                            dett.AccontoAddizComDichCodiceComune);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 48, "VP",
                            dett.AccontoAddizComConiugeImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 49, "VP", dett.AccontoAddizComConiugeImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 50, "VP", dett.AccontoAddizComConiugeInteressi);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 52, "AN", dett.AccontoAddizComConiugeCodiceComune);

                        // The order inside a set varies. SaldoIrpef, AddRegionale, SaldoAddComun,
                        // AccontoAddizCom and ImpSostPremiProd put the rimborsato amount first.
                        // PrimaRataAccIrpef, AccontoTassSep, Cedolare, PrimaRataCedolare and
                        // ContribSolid put the trattenuto amount first and the rimborsato amount
                        // third.
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 53, "VP", dett.AccontoTassSepDichImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 54, "VP", dett.AccontoTassSepDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 55, "VP", dett.AccontoTassSepDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 56, "VP", dett.AccontoTassSepDichImportoEffTratt);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 58, "VP",
                            dett.AccontoTassSepConiugeImpostaTrattenuta);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 59, "VP", dett.AccontoTassSepConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 60, "VP",
                            dett.AccontoTassSepConiugeImportoRimborsato);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 62, "VP",
                            dett.ImpSostPremiProdDichImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 63, "VP",
                            dett.ImpSostPremiProdDichImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 64, "VP", dett.ImpSostPremiProdDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 65, "VP", dett.ImpSostPremiProdDichImportoEffTrat);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 67, "VP",
                            dett.ImpSostPremiProdConiugeImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 68, "VP",
                            dett.ImpSostPremiProdConiugeImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 69, "VP",
                            dett.ImpSostPremiProdConiugeInteressi);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 71, "VP",
                            dett.CedolareDichiaranteImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 72, "VP", dett.CedolareDichiaranteInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 73, "VP", dett.CedolareDichiaranteImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 74, "VP", dett.CedolareDichiaranteEffTratt);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 76, "VP",
                            dett.CedolareSeccaConiugeImpTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 77, "VP", dett.CedolareSeccaConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 78, "VP", dett.CedolareSeccaConiugeImpRimborsato);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 80, "VP",
                            dett.PrimaRataCedolareDichiaranteImpTratt);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 81, "VP",
                            dett.PrimaRataCedolareDichiaranteInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 82, "VP", dett.PrimaRataCedolareDichiaranteImpRimb);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 83, "VP",
                            dett.PrimaRataCedolareDichiaranteEffTratt);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 85, "VP", dett.PrimaRataCedolareConiugeImpTratt);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 86, "VP",
                            dett.PrimaRataCedolareConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 87, "VP",
                            dett.PrimaRataCedolareConiugeeImpRimb);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 89, "VP",
                            dett.ContribSolidDichiaranteImportoTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 90, "VP", dett.ContribSolidDichiaranteInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 91, "VP",
                            dett.ContribSolidDichiaranteImportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 92, "VP", dett.ContribSolidDichiaranteEffTratt);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 94, "VP", dett.ContribSolidConiugeImpTratt);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 95, "VP", dett.ContribSolidConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 96, "VP", dett.ContribSolidConiugeeImpRimb);

                        // After the paired sets, 98 and 99 are AN and 100 and 101 are CB switches,
                        // none with a Coniuge counterpart.
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 98, "AN", dett.AssistenzaFiscaleTipoConguaglio);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 99, "AN", dett.AssistenzaFiscaleRettificativo);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 100, "CB", dett.AssistenzaFiscaleswIntegrativo);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 101, "CB", dett.AssistenzaFiscaleswMod730);

                        // The SecondaRata sets from 102 to 120 skip no numbers and each ends with
                        // a CB swMinAcc switch. The Irpef Dich set runs 102 to 107 with an N2 Mese
                        // in front, and the Coniuge set runs 108 to 111. The Cedolare sets run 112
                        // to 116 and 117 to 120.
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 102, "N2", dett.SecondaRataAccIrpefDichMese);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 103, "VP",
                            dett.SecondaRataAccIrpefDichImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 104, "VP",
                            dett.SecondaRataAccIrpefDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 105, "VP",
                            dett.SecondaRataAccIrpefIDichmportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 106, "VP",
                            dett.SecondaRataAccIrpefDichImportoEffTrat);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 107, "CB",
                            dett.SecondaRataAccIrpefDichswMinAcc);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 108, "VP",
                            dett.SecondaRataAccIrpefConiugeImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 109, "VP",
                            dett.SecondaRataAccIrpefConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 110, "VP",
                            dett.SecondaRataAccIrpefIConiugeImportoRimb);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 111, "CB",
                            dett.SecondaRataAccIrpefConiugeswMinAcc);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 112, "VP",
                            dett.SecondaRataCedolareDichImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 113, "VP", dett.SecondaRataCedolareDichInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 114, "VP",
                            dett.SecondaRataCedolareIDichmportoRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 115, "VP", dett.SecondaRataCedolareDichImportoEffTrat);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 116, "CB", dett.SecondaRataCedolareDichswMinAcc);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 117, "VP",
                            dett.SecondaRataCedolareConiugeImpostaTrat);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 118, "VP",
                            dett.SecondaRataCedolareConiugeInteressi);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 119, "VP",
                            dett.SecondaRataCedolareConiugeImportoRimb);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 120, "CB",
                            dett.SecondaRataCedolareConiugeswMinAcc);

                        // The Rettifiche values from 121 to 146 place each Dich amount and its
                        // Coniuge amount on consecutive numbers. N2 Mese fields at 121 and 142
                        // open the two runs.
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 121, "N2", dett.RettificheMese);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 122, "VP",
                            dett.RettificheImpTratSaldoIrpefAPDich);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 123, "VP",
                            dett.RettificheImpTratSaldoIrpefAPConiuge);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 124, "VP",
                            dett.RettificheImpTratPrimaRataAccIrpefDich);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 125, "VP",
                            dett.RettificheImpTratPrimaRataAccIrpefCon);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 126, "VP",
                            dett.RettificheImpTratAddRegionaleAPDich);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 127, "VP",
                            dett.RettificheImpTratAddRegionaleAPConiuge);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 128, "VP",
                            dett.RettificheImpTratSaldoAddComunAPDich);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 129, "VP",
                            dett.RettificheImpTratSaldoAddComunAPConiuge);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 130, "VP",
                            dett.RettificheImpTratAccontoAddComunDich);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 131, "VP",
                            dett.RettificheImpTratAccontoAddComunConiuge);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 132, "VP",
                            dett.RettificheImpTratAccontoTassSeparataDich);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 133, "VP", dett.RettificheImpTratAccontoTassSeparataCon);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 134, "VP", dett.RettificheImpTratImpostaSostDich);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 135, "VP", dett.RettificheImpTratImpostaSostConiuge);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 136, "VP", dett.RettificheCedolareSeccaDichiarante);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 137, "VP", dett.RettificheCedolareSeccaConiuge);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 138, "VP",
                            dett.RettifichePrimaRataCedolareDichiarante);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 139, "VP", dett.RettifichePrimaRataCedolareConiuge);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 140, "VP", dett.RettificheContribSolidDichiarante);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 141, "VP", dett.RettificheContribSolidConiuge);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 142, "N2", dett.RettificheSecRataAccIrpefMeseDich);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 143, "VP",
                            dett.RettificheSecRataAccIrpefImpTrattDich);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 144, "VP",
                            dett.RettificheSecRataAccIrpefImpTrattConiuge);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 145, "VP",
                            dett.RettificheSecondaRataCedolareDichiarante);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 146, "VP",
                            dett.RettificheSecondaRataCedolareConiuge);

                        // AssistenzaFiscaleEsitoConguagli at 147 is the only AN field between the
                        // Rettifiche values and the NonRimborsato and NonTrattenuto values.
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 147, "AN", dett.AssistenzaFiscaleEsitoConguagli);

                        // Fields 148 to 195 hold twelve groups of four, Dich before Coniuge, each
                        // with a NonRimborsato and a NonTrattenuto amount. The order within a
                        // group is not fixed: 152 and 153 put NonTrattenuto before NonRimborsato,
                        // unlike 148 and 149.
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 148, "VP",
                            dett.SaldoIrpefAPDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 149, "VP", dett.SaldoIrpefAPDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 150, "VP",
                            dett.SaldoIrpefAPConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 151, "VP",
                            dett.SaldoIrpefAPConiugeNonTrattenuto);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 152, "VP",
                            dett.PrimaRataAccIrpefDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 153, "VP", dett.PrimaRataAccIrpefDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 154, "VP",
                            dett.PrimaRataAccIrpefConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 155, "VP",
                            dett.PrimaRataAccIrpefConiugeNonTrattenuto);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 156, "VP", dett.AddRegionaleAPDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 157, "VP", dett.AddRegionaleAPDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 158, "VP", dett.AddRegionaleAPConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 159, "VP", dett.AddRegionaleAPConiugeNonTrattenuto);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 160, "VP", dett.AccontoAddComunDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 161, "VP", dett.AccontoAddComunDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 162, "VP",
                            dett.AccontoAddComunConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 163, "VP", dett.AccontoAddComunConiugeNonTrattenuto);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 164, "VP", dett.SaldoAddComunAPDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 165, "VP", dett.SaldoAddComunAPDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 166, "VP",
                            dett.SaldoAddComunAPConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 167, "VP",
                            dett.SaldoAddComunAPConiugeNonTrattenuto);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 168, "VP",
                            dett.SecondaRataAccIrpefDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 169, "VP",
                            dett.SecondaRataAccIrpefDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 170, "VP",
                            dett.SecondaRataAccIrpefConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 171, "VP",
                            dett.SecondaRataAccIrpefConiugeNonTrattenuto);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 172, "VP",
                            dett.AccontoTassSeparataDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 173, "VP",
                            dett.AccontoTassSeparataDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 174, "VP",
                            dett.AccontoTassSeparataConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 175, "VP",
                            dett.AccontoTassSeparataConiugeNonTrattenuto);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 176, "VP", dett.ImpostaSostPremiDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 177, "VP", dett.ImpostaSostPremiDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 178, "VP",
                            dett.ImpostaSostPremiConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 179, "VP",
                            dett.ImpostaSostPremiConiugeNonTrattenuto);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 180, "VP", dett.CedolareSeccaDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 181, "VP", dett.CedolareSeccaDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 182, "VP",
                            dett.CedolareSeccaConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 183, "VP",
                            dett.CedolareSeccaConiugeNonTrattenuto);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 184, "VP",
                            dett.PrimaRataCedolareDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 185, "VP", dett.PrimaRataCedolareDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 186, "VP",
                            dett.PrimaRataCedolareConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 187, "VP",
                            dett.PrimaRataCedolareConiugeNonTrattenuto);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 188, "VP",
                            dett.SecondaRataCedolareDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 189, "VP",
                            dett.SecondaRataCedolareDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 190, "VP",
                            dett.SecondaRataCedolareConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 191, "VP",
                            dett.SecondaRataCedolareConiugeNonTrattenuto);

                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 192, "VP", dett.ContribSolidDichNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 193, "VP", dett.ContribSolidDichNonTrattenuto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 194, "VP",
                            dett.ContribSolidConiugeNonRimborsato);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 195, "VP", dett.ContribSolidConiugeNonTrattenuto);

                        // The last five DD fields are a CB switch, a CF, an N5 value and two dates
                        // at 199 and 200. The dates use the same D4 format as the INAIL dates in
                        // section C.
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 196, "CB",
                            dett.AssistenzaPrestataDalSostituto);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 197, "CF", dett.AssistenzaFiscaleCodiceFiscale);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 198, "N5", dett.NumeroIscrizioneAlboCAAF);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 199, "D4", dett.DataRicezione730);
                        infofloppy("DD", azienda.CodiceFiscale, serialePartner, rigo, 200, "D4", dett.DataRicezione730Rettificativo);


                        #endregion

                    }

                    // The record is written only after every detail line of the recipient has been
                    // added. A recipient with no detail lines still gets a record holding just bridator
                    // header and personal data.
                    scrivirecord(file770, recorddati);
                }
            }
        }
    }
}
