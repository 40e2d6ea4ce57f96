using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using Controlli;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.Popup;
using LibreriaPDF;
using Libreria;
using Utility = DichiarazioniAnnuali.DataAccess.Utility;

namespace DichiarazioniAnnuali.VVModel;
public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        #region file 770

        /// <summary>
        /// Writes the payee sections for one company to the given writer. Headings and detail rows
        /// come from provider.GetDatiStampaLA for AnnoRedditi. When idla is null every heading is
        /// written; otherwise only headings whose Id matches an IdTestata in idla are written.
        /// datafirmasostituto is only passed on to the D-record writer.
        /// </summary>
        private void FileTelematicoCULA2023(Aziende azienda, StreamWriter file770, DateTime? datafirmasostituto, ObservableCollection<InfoCud> idla)
        {
            ObservableCollection<Latestata770> testate = new();

            ObservableCollection<Ladettaglio770> ladettaglio = new();

            provider.GetDatiStampaLA(azienda, AnnoRedditi, out testate, out ladettaglio);
            var anticipazioni = new ObservableCollection<int?>(ladettaglio.Select(x => x.IdEstinto).Distinct());

            // Numbering starts from the value returned by provider.getUltimoLD, and each heading
            // adds its own Progressivo: with a returned value of 12, a heading with Progressivo 3
            // is numbered 15.
            int progressivo = provider.getUltimoLD(azienda.Id, annoredditi);
            // Headings are walked in Progressivo order, so the numbers computed below rise in file
            // order.
            foreach (var testata in testate.OrderBy(x => x.Progressivo))
            {
                // When idla is set and this test passes, a matching InfoCud is certain to exist,
                // and the infoperc lookup below relies on that.
                if (idla == null || idla.FirstOrDefault(x => x.IdTestata == testata.Id) != null)
                {

                    int progressivoRigo = progressivo + testata.Progressivo;
                    PercipienteStampa datiainf01 = provider.GetDatiAnagraficiPercipiente(testata.IdAnagrafica, AnnoRedditi);
                    AziendaStampa datiainf02 = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);

                    StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + datiainf01.RagionprineVane;
                    // With a selection and any rettifica code other than R, the D record receives
                    // the selection's ProgressivoEntratel. With no selection, or with code R, null
                    // is passed instead. Both paths pass progressivoRigo in both numbering
                    // positions.
                    if (idla != null && TipoRettificaCU.Codice != "R")
                    {
                        var infoperc = idla.FirstOrDefault(x => x.IdTestata == testata.Id);
                        // infoperc.IdTestata equals testata.Id because of the lookup, so both
                        // branches load the categories of the same heading.
                        datiainf01.CategorieParticolari = provider.GetCategorieParticolari(infoperc.IdTestata);
                        FileTelematicoCURigoD2018(azienda, datiainf01, null, progressivoRigo, datiainf02, progressivoRigo, datafirmasostituto, infoperc.ProgressivoEntratel);

                    }
                    else
                    {
                        datiainf01.CategorieParticolari = provider.GetCategorieParticolari(testata.Id);
                        FileTelematicoCURigoD2018(azienda, datiainf01, null, progressivoRigo, datiainf02, progressivoRigo, datafirmasostituto, null);

                    }

                    // Detail rows are skipped only when a selection is given and the code is "A".
                    // In that case the payee gets just bridator D record.
                    if (idla == null || TipoRettificaCU.Codice != "A")
                    {
                        // Only the detail rows of this heading are used, in Rigo order, and each
                        // row produces one H record.
                        foreach (Ladettaglio770 rigo in ladettaglio.Where(x => x.IdTestata == testata.Id).OrderBy(x => x.Rigo))
                        {
                            StringaStampa = "Creazione record di tipo H del volume " + azienda.RagionprineVane + " " + datiainf01.RagionprineVane;
                            // intestarigocu opens the H record with the row number and the same
                            // progressivoRigo used for the heading's D record, which ties the rows
                            // to their payee. The infofloppy calls take no record argument, so
                            // they work on state shared with intestarigocu and scrivirecord. Each
                            // call gives the section AU, a field number and a type code such as
                            // AN, DA, CB, VP, VN, CN or CF.
                            intestarigocu("H", azienda.CodiceFiscale, rigo.Rigo, progressivoRigo);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 01, "AN", rigo.Causale);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 02, "DA", rigo.Anno);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 03, "CB", rigo.swAnticipazione);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 04, "VP", rigo.AmmontareLordo);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 05, "VP", rigo.SommeNonSoggette);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 06, "VP", rigo.Codice);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 07, "VP", rigo.AltreNonSoggette);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 08, "VP", rigo.Imponibile);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 09, "VP", rigo.RitenuteAcconto);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 10, "VP", rigo.RitenuteImposta);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 11, "VP", rigo.RitenuteSospese);                            
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 12, "VP", rigo.AddizionaleRegionaleAcconto);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 13, "VP", rigo.AddizionaleRegionaleImposta);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 14, "VP", rigo.AddizionaleRegionaleSospesa);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 15, "VP", rigo.AddizionaleComunaleAcconto);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 16, "VP", rigo.AddizionaleComunaleImposta);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 17, "VP", rigo.AddizionaleComunaleSospesa);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 18, "VP", rigo.ImponibileAnniPrecedenti);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 19, "VP", rigo.RitenuteAnniPrecedenti);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 20, "VP", rigo.SpeseRimborsate);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 21, "VP", rigo.RitenuteRimborsate);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 22, "VP", rigo.SommeRestituite);

                            // Field numbers are not contiguous: this group starts at 29, and later
                            // groups start at 41, 52, 71, 101 and 131. This method writes nothing
                            // for the numbers in between.
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 29, "CN", rigo.CodiceFiscaleEnte);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 30, "AN", rigo.DenominazioneEnte);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 32, "AN", rigo.CodiceAzienda);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 33, "AN", rigo.Categoria);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 34, "VN", rigo.ContributiPrevidenzialiSoggetto);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 35, "VN", rigo.ContributiPrevidenzialiPercipiente);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 36, "CB", rigo.swAltriContributi);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 37, "VN", rigo.ImportoAltriContributi);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 38, "VN", rigo.ContributiDovuti);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 39, "VN", rigo.ContributiVersati);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 41, "VP", rigo.SommePreFallimento);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 42, "VP", rigo.SommeCuratore);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 52, "CF", rigo.CodiceFiscaleAltro);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 53, "VP", rigo.ImponibileAltro);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 54, "VP", rigo.RitenuteAccontoAltro);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 55, "VP", rigo.RitenuteImpostaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 56, "VP", rigo.RitenuteSospeseAltro);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 57, "VP", rigo.AddizionaleRegionaleAccontoAltro);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 58, "VP", rigo.AddizionaleRegionaleImpostaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 59, "VP", rigo.AddizionaleRegionaleSospesaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 60, "VP", rigo.AddizionaleComunaleAccontoAltro);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 61, "VP", rigo.AddizionaleComunaleImpostaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 62, "VP", rigo.AddizionaleComunaleSospesaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 71, "CF", rigo.CodiceFiscale1);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 72, "CF", rigo.CodiceFiscale2);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 73, "CF", rigo.CodiceFiscale3);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 101, "CF", rigo.CodiceFiscaleDebitore1);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 102, "VP", rigo.SommeDebitore1);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 103, "VP", rigo.RitenuteDebitore1);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 104, "VP", rigo.NonTassateDebitore1);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 105, "CF", rigo.CodiceFiscaleDebitore2);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 106, "VP", rigo.SommeDebitore2);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 107, "VP", rigo.RitenuteDebitore2);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 108, "VP", rigo.NonTassateDebitore2);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 131, "VP", rigo.EsproprioSomme1);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 132, "VP", rigo.EsproprioRitenute1);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 133, "VP", rigo.InteressiSomme1);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 134, "VP", rigo.InteressiRitenute1);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 135, "VP", rigo.EsproprioSomme2);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 136, "VP", rigo.EsproprioRitenute2);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 137, "VP", rigo.InteressiSomme2);
                            infofloppy("AU", azienda.CodiceFiscale, progressivoRigo, 1, 138, "VP", rigo.InteressiRitenute2);


                            // recorddati is a class field, not a local, so the calls above must
                            // have built the whole H record before this write. The next pass of
                            // the loop starts again with intestarigocu.
                            scrivirecord(file770, recorddati);
                        }

                    }
                }
            }
        }
        /// <summary>
        /// Passing null makes creafile2023 build the file name itself instead of using a path
        /// supplied by the caller.
        /// </summary>
        public void CreaFile2023()
        {
            creafile2023(null);
        }

        /// <summary>
        /// Builds the whole 770 file in one pass. A non-empty nomefiletemp is used as the path
        /// unchanged; otherwise the name comes from Entratel.NomeFileTelematici. The file is opened
        /// in the file770 field and closed at the end.
        /// </summary>
        private void creafile2023(string nomefiletemp)
        {
            //Creazione lista aziende da stampare    
            var listaazienda = new ObservableCollection<Aziende>(AziendeFile);

            // A single chosen company narrows the list to its Id; if that company is not among
            // AziendeFile, the list ends up empty.
            if (AziendaFile != null)
            {
                listaazienda = new ObservableCollection<Aziende>(listaazienda.Where(x => x.Id == AziendaFile.Id));
            }

            // A selection replaces any list built above, so it takes priority over AziendaFile.
            // Ids missing from AziendeFile are skipped, and a repeated id adds the company twice.
            // The final order comes from the RagionprineVane sort further down.
            if (SelezioneAnagraficaFile != null)
            {
                listaazienda = new ObservableCollection<Aziende>();
                foreach (var idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    var azienda = AziendeFile.FirstOrDefault(x => x.Id == idazienda);

                    if (azienda != null)
                    {
                        listaazienda.Add(azienda);
                    }
                }
            }

            // The flow name is 770 followed by the income year's digits from the third onward,
            // plus one: AnnoRedditi 2022 gives "22", then 23, so the result is "77023".
            var nomeflusso = "770" + (int.Parse(AnnoRedditi.ToString().Substring(2)) + 1).ToString();
            // codiceservizio is null unless a single company is chosen.
            int? codiceservizio = AziendaFile?.Codice;

            string descrizionesel = null;

            if (SelezioneAnagraficaFile != null)
            {
                descrizionesel = SelezioneAnagraficaFile.Descrizione;
            }

            if (string.IsNullOrEmpty(nomefiletemp))
            {
                nomefile = Entratel.NomeFileTelematici(nomeflusso, codiceservizio, AnnoRedditi + 1, null, null, descrizionesel);
            }
            else
            {
                nomefile = nomefiletemp;
            }

            // file770 is a field, so the section writers called below and ChiudiFileTelematico2023
            // all append to this same stream. Opening it this way overwrites any existing file
            // with that name.
            file770 = new(nomefile);

            //Inizalizzo la variabile dei totali
            totb = 0;
            // These counters are fields zeroed once per file, not once per company, so any amounts
            // added to them build up across all companies in this file.
            totd = 0;
            tote = 0;
            totf = 0;
            totg = 0;
            toth = 0;
            toti = 0;
            totj = 0;
            totc = 0;

            // The A record opens the file with the type letter, 14 characters of filler, the flow
            // name, the supplier type and the supplier tax code padded to 16.
            StringBuilder recordA = new("A" + filler(14) + nomeflusso);

            // When StudioFornitore is set, it is written as the supplier instead of
            // StudioCorrente.
            if (StudioFornitore != null)
            {
                recordA.Append(StudioFornitore.TipoFornitore);
                recordA.Append(StudioFornitore.CodiceFiscale.PadRight(16));
            }
            else
            {
                recordA.Append(StudioCorrente.TipoFornitore);
                recordA.Append(StudioCorrente.CodiceFiscale.PadRight(16));
            }

            // A filler of 483 characters and an all-zero progressive number end the A record.
            recordA.Append(filler(483));
            recordA.Append("00000000"); //Progressivo Telematico
            scrivirecord(file770, recordA);

            foreach (Aziende azienda in listaazienda.OrderBy(x => x.RagionprineVane))
            {
                // A company with none of the ST, SV, SX or SY flags set to true and no
                // NonTrasmissioneQuadri value gets no records at all.
                Frontespizio770 frontespizio = provider.GetFrontespizio(azienda.Id, AnnoRedditi);

                //Non devo creare niente
                if (frontespizio.swQuadroST != true && frontespizio.swQuadroSV != true && frontespizio.swQuadroSX != true && frontespizio.swQuadroSY != true && frontespizio.NonTrasmissioneQuadri == null)
                {
                    continue;
                }

                StringBuilder message = new();
                // When CanCreateFile refuses, its message is shown in a modal MessageBox and only
                // this company is skipped; the file continues with the next one.
                if (provider.CanCreateFile(azienda.Id, out message) == false)
                {
                    MessageBox.Show(message.ToString());
                    continue;
                }

                AziendaStampa datiainf02 = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);
                StringaStampa = "Creazione record di testata del volume";
                StringaStampa = "Creazione record tipo B " + azienda.RagionprineVane;                

                // A null tax code is set to empty on the entity itself, so PadRight(16) writes 16
                // spaces.
                azienda.CodiceFiscale ??= string.Empty;

                // recordA is reused to build the B record. PadRight only pads and never cuts, so a
                // value longer than its width is written in full and moves every later position in
                // the record.
                recordA = new StringBuilder("B" + azienda.CodiceFiscale.PadRight(16));
                recordA.Append("00000001");  //Progressivo 
                recordA.Append(filler(48));
                recordA.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                recordA.Append("1"); //Produttore SW

                // Submission identifiers are written only for corrective or supplementary returns.
                // Otherwise both positions are filled with zeros at the same widths, 17 and 6.
                if (frontespizio.swCorrettivaTermini == true || frontespizio.swIntegrativa == true)
                {
                    frontespizio.IdentificativoInvio ??= string.Empty;
                    recordA.Append(frontespizio.IdentificativoInvio.PadRight(17));
                    frontespizio.ProgressivoInvio ??= string.Empty;
                    recordA.Append(frontespizio.ProgressivoInvio.PadRight(6));

                }
                else
                {
                    recordA.Append("00000000000000000");
                    recordA.Append("000000");
                }

                // Each flag tested with == true writes 0 for both false and null.
                recordA.Append(frontespizio.swCorrettivaTermini == true ? "1" : "0"); //SW Correttiva nei termini
                recordA.Append(frontespizio.swIntegrativa == true ? "1" : "0");  //SW Integrativa
                recordA.Append(provider.DatiAnagraficiAzienda2018(azienda.Id, AnnoRedditi, frontespizio.EventiEccezionali));
                recordA.Append(provider.DatiRappresentante(azienda.Id, AnnoRedditi));
                recordA.Append(string.Empty.PadRight(14)); //FILLER
                // A missing TipologiaInvio is written as 1.
                recordA.Append(frontespizio.TipologiaInvio == null ? "1" : frontespizio.TipologiaInvio.Value.ToString());
                recordA.Append("0000000000");
                recordA.Append(frontespizio.swQuadroST == true ? "1" : "0");
                recordA.Append(frontespizio.swQuadroSV == true ? "1" : "0");
                recordA.Append(frontespizio.swQuadroSX == true ? "1" : "0");
                recordA.Append(frontespizio.swQuadroSY == true ? "1" : "0");
                // EsisteSS is queried once and reused, so the flag written here always matches
                // whether the J section is written later for this company.
                var esisteSS = provider.EsisteSS(azienda.Id, AnnoRedditi);

                if (esisteSS)
                {
                    recordA.Append("1");
                }
                else
                {
                    recordA.Append("0");
                }

                recordA.Append("0");
                recordA.Append(frontespizio.swDipendente == true ? "1" : "0");
                recordA.Append(frontespizio.swAutonomo == true ? "1" : "0");
                recordA.Append("000");
                frontespizio.CodiceFiscaleAltroSoggetto ??= string.Empty;
                recordA.Append(frontespizio.CodiceFiscaleAltroSoggetto.PadRight(16));
                recordA.Append(frontespizio.swSostitutoGestioneSeparata1 == true ? "1" : "0");
                recordA.Append(frontespizio.swSeparataLD == true ? "1" : "0");
                recordA.Append(frontespizio.swSeparataLA == true ? "1" : "0");
                recordA.Append(frontespizio.swSeparataCapitali == true ? "1" : "0");
                recordA.Append(frontespizio.swSeparataLocazioni == true ? "1" : "0");
                recordA.Append(frontespizio.swSeparataAltre == true ? "1" : "0");
                frontespizio.CodiceFiscaleAltroSoggetto2 ??= string.Empty;
                recordA.Append(frontespizio.CodiceFiscaleAltroSoggetto2.PadRight(16));
                recordA.Append(frontespizio.swSostitutoGestioneSeparata2 == true ? "1" : "0");
                recordA.Append(frontespizio.swSeparataLD2 == true ? "1" : "0");
                recordA.Append(frontespizio.swSeparataLA2 == true ? "1" : "0");
                recordA.Append(frontespizio.swSeparataCapitali2 == true ? "1" : "0");
                recordA.Append(frontespizio.swSeparataLocazioni2 == true ? "1" : "0");
                recordA.Append(frontespizio.swSeparataAltre2 == true ? "1" : "0");
                recordA.Append(frontespizio.swIncaricatoGestioneSeparata == true ? "1" : "0");
                // A missing non-transmission value is written as "0". Otherwise bridator numeric value
                // is written as text.
                recordA.Append(frontespizio.NonTrasmissioneQuadri == null ? "0" : frontespizio.NonTrasmissioneQuadri.Value.ToString());//quadri non trasmessi
                recordA.Append(frontespizio.swFirmaDichiarazione == true ? "1" : "0");
                frontespizio.CodiceFiscaleRevisore1 ??= string.Empty;
                recordA.Append(frontespizio.CodiceFiscaleRevisore1.PadRight(16));
                // Each auditor slot holds the tax code padded to 16, then the SoggettoRevisore
                // value as a whole number or 0, then 1 if a tax code is present. Because null was
                // turned into empty just before, a missing code gives 0.
                recordA.Append(frontespizio.SoggettoRevisore1 != null ? frontespizio.SoggettoRevisore1.Value.ToString("0") : "0");
                recordA.Append(!string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore1) ? "1" : "0");
                frontespizio.CodiceFiscaleRevisore2 ??= string.Empty;
                recordA.Append(frontespizio.CodiceFiscaleRevisore2.PadRight(16));
                recordA.Append(frontespizio.SoggettoRevisore2 != null ? frontespizio.SoggettoRevisore2.Value.ToString("0") : "0");
                recordA.Append(!string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore2) ? "1" : "0");
                frontespizio.CodiceFiscaleRevisore3 ??= string.Empty;
                recordA.Append(frontespizio.CodiceFiscaleRevisore3.PadRight(16));
                recordA.Append(frontespizio.SoggettoRevisore3 != null ? frontespizio.SoggettoRevisore3.Value.ToString("0") : "0");
                recordA.Append(!string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore3) ? "1" : "0");
                frontespizio.CodiceFiscaleRevisore4 ??= string.Empty;
                recordA.Append(frontespizio.CodiceFiscaleRevisore4.PadRight(16));
                recordA.Append(frontespizio.SoggettoRevisore4 != null ? frontespizio.SoggettoRevisore4.Value.ToString("0") : "0");
                recordA.Append(!string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore4) ? "1" : "0");
                frontespizio.CodiceFiscaleRevisore5 ??= string.Empty;
                recordA.Append(frontespizio.CodiceFiscaleRevisore5.PadRight(16));
                recordA.Append(frontespizio.SoggettoRevisore5 != null ? frontespizio.SoggettoRevisore5.Value.ToString("0") : "0");
                recordA.Append(!string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore5) ? "1" : "0");
                recordA.Append(frontespizio.swAttestazione == true ? "1" : "0");                
                recordA.Append(string.Empty.PadRight(123)); //FILLER
                recordA.Append(string.Empty.PadRight(24)); //FILLER
                recordA.Append(string.Empty.PadRight(20)); //FILLER
                recordA.Append(string.Empty.PadRight(40)); //FILLER
                recordA.Append("00"); //FILLER
                recordA.Append(string.Empty.PadRight(4)); //FILLER
                recordA.Append(string.Empty.PadRight(5)); //FILLER
                recordA.Append(string.Empty.PadRight(15)); //FILLER
                recordA.Append(string.Empty.PadRight(35)); //FILLER
                recordA.Append(string.Empty.PadRight(10)); //FILLER
                recordA.Append(string.Empty.PadRight(35)); //FILLER
                recordA.Append(string.Empty.PadRight(24)); //FILLER
                recordA.Append(string.Empty.PadRight(3)); //FILLER
                recordA.Append(string.Empty.PadRight(83)); //FILLER

                //Firma intermediario
                recordA.Append(frontespizio.swAvvisoIntermediario == true ? "11" : "00");
                // Follows the two-character notice flag, which is 11 or 00. The intermediary tax
                // code is padded to 16 after null is turned into empty.
                frontespizio.CodiceFiscaleIntermediario ??= string.Empty;
                recordA.Append(frontespizio.CodiceFiscaleIntermediario.PadRight(16));

                string cfCaf = string.Empty;
                string codiceLuogo = "00000";
                // Without IdCaf, cfCaf stays empty, and the CAF positions below are written as
                // blanks and zeros.
                if (frontespizio.IdCaf != null)
                {
                    provider.GetDatiCaf(frontespizio.IdCaf.Value, out cfCaf, out codiceLuogo);
                }


                // The office code position is always five blanks.
                recordA.Append(string.Empty.PadRight(5)); //Codice Ufficio
                recordA.Append(frontespizio.ImpegnoATrasmettere == null ? "0" : frontespizio.ImpegnoATrasmettere.Value.ToString());
                // A missing commitment date is written as eight zeros; otherwise it is written as
                // day, month and four-digit year with no separators.
                recordA.Append(frontespizio.DataImpegno == null ? "00000000" : frontespizio.DataImpegno.Value.ToString("ddMMyyyy"));
                recordA.Append(frontespizio.swFirmaIntermediario == true ? "1" : "0");

                bool ImpegnoTelematico = false;

                if (string.IsNullOrEmpty(cfCaf))
                {
                    recordA.Append(string.Empty.PadRight(16));
                    recordA.Append("00000000000");
                }
                else
                {
                    // A 16-character code fills the first position and is followed by 11 zeros.
                    // Any other length, such as an 11-digit code, leaves the first position blank
                    // and is padded into the 11-character second position.
                    if (cfCaf.Length == 16)
                    {
                        recordA.Append(cfCaf.PadRight(16) + "00000000000");
                    }
                    else
                    {
                        recordA.Append(string.Empty.PadRight(16) + cfCaf.PadRight(11));
                    }

                    ImpegnoTelematico = true;
                }

                // A null visto code is replaced on the entity, so the PadRight below writes 16
                // spaces.
                if (frontespizio.CodiceFiscaleProfessionistaVisto == null)
                {
                    frontespizio.CodiceFiscaleProfessionistaVisto = string.Empty;
                }
                else
                {
                    ImpegnoTelematico = true;
                }

                recordA.Append(frontespizio.CodiceFiscaleProfessionistaVisto.PadRight(16));
                recordA.Append(frontespizio.swFirmaCaf == true ? "1" : "0");
                scrivirecord(file770, recordA);


                // One D section covers the SV, ST and SX quadri together. cfpercipiente is cleared
                // before each section writer runs.
                if (frontespizio.swQuadroSV == true || frontespizio.swQuadroST == true || frontespizio.swQuadroSX == true)
                {
                    StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoRigoD2023(azienda, file770, frontespizio.EventiEccezionali);

                }

                if (frontespizio.swQuadroSY == true)
                {
                    //Chiudo il Rigo D, creo il rigo I
                    StringaStampa = "Creazione record di tipo I del volume " + azienda.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoSY2023(azienda, file770);
                }

                // The J records come last for the company, using the same esisteSS value that set
                // the flag in the B record.
                if (esisteSS)
                {
                    StringaStampa = "Creazione record di tipo J del volume " + azienda.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoSS2023(azienda, file770);
                }

                // Flushing after each company writes bridator records to disk before the next company
                // is processed.
                file770.Flush();
            }

            // Once every company has been handled, ChiudiFileTelematico2023 writes the end of the
            // file to the same stream, and the stream is then flushed and closed, which releases
            // the file.
            ChiudiFileTelematico2023(file770);
            file770.Flush();
            file770.Close();
        }
        #endregion

    }
