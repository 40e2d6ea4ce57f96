/*
 * Builds the printed 770 return for model year 2020 as one merged PDF. Stampa7702020 picks the
 * companies to print, works out the target file, deletes any old copy and creates a MergePdf in
 * the Pdf770 field. For each company it then adds the sections switched on by the swStampa flags,
 * in a fixed order: frontispiece, ST, SV, SX, SY. StampaFrontespizio2020 loads the frontispiece,
 * the appointed person and the company data from provider, fills a two-page clone of the year's
 * template and appends its stream to the shared MergePdf. StringaStampa is rewritten before each
 * load to report progress, and MergeDocs is called once, after every company is done.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Libreria;
using Libreria.GestioneTabelle;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using System.Collections.ObjectModel;
using Controlli.TextBoxes;
using LibreriaPDF;
using GestioneAnagrafica.DataAccess;
using Libreria.Model;
using ControlliTelematici.Models;
using ControlliTelematici.DataAccess;
using System.Windows.Automation.Provider;
using System.Windows;
using System.IO;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Fills the frontispiece for one company and appends it to Pdf770. If no frontispiece
        /// record exists (Id 0), it returns without adding anything. The record must come back
        /// non-null, because Id is read without a check.
        /// </summary>
        private void StampaFrontespizio2020(MergePdf Pdf770, Aziende aziendadastampare)
        {
            Frontespizio770 frontespizio = null;
            Anagrafica anagraficacarica = null;
            aziendecarichprinevani carica = null;
            AziendaStampa anagraficaazienda = null;
            Comuni comuneazienda = null;
            // One template document is used per company, and bridator name comes from the model year.
            // For example, AnnoModello 2020 gives "FRONTESPIZIO2020".
            ClonePdf pdf = new ClonePdf("FRONTESPIZIO" + AnnoModello.ToString());
            string codicecomune = string.Empty;
            if (frontespizio == null)
            {
                //se il frontespizio non e' stato gia' caricato lo carica
                frontespizio = provider.GetFrontespizio(aziendadastampare.Id, AnnoRedditi);
                // An Id of 0 stands for "no frontispiece saved". The company then gets no
                // frontispiece pages, and the template clone made above is not appended.
                if (frontespizio.Id == 0) return;
            }
            if (anagraficacarica == null)
            {
                // The provider fills carica through the out parameter, and its members are read
                // further down with no null check.
                anagraficacarica = provider.GetAnagraficaCarica(aziendadastampare.Id, out carica, annoredditi);
            }
            if (anagraficaazienda == null) anagraficaazienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
            pdf.SpostamentoX = 4f;
            // The first page holds the taxpayer data, the appointed person, the section and
            // separate-handling boxes, and the auditors.
            pdf.NuovaPagina();
            //quadro  dati di fiscali
            pdf.AggiuntiTesto(15, 3, aziendadastampare.CodiceFiscale);
            // Nullable flags go through GetValueOrDefault, so a null flag counts as false and
            // leaves its box empty.
            if (frontespizio.swCorrettivaTermini.GetValueOrDefault()) pdf.AggiuntiTesto(20, 6, "X");
            if (frontespizio.swIntegrativa.GetValueOrDefault()) pdf.AggiuntiTesto(29, 6, "X");
            if (frontespizio.EventiEccezionali.HasValue) pdf.AggiuntiTesto(68, 6, frontespizio.EventiEccezionali.Value.ToString());
            // The two parts are joined with "/" when either one is set, and a null part becomes
            // empty text. For example, "12345" with a null progressive prints "12345/".
            if (frontespizio.IdentificativoInvio != null || frontespizio.ProgressivoInvio != null) pdf.AggiuntiTesto(41, 6, frontespizio.IdentificativoInvio + "/" + frontespizio.ProgressivoInvio);
            // An individual gets surname, name, birthplace, birth date and sex. Any other subject
            // type gets only RagionprineVane, in the same spot as the surname.
            if (GestioneAnagrafica.Varie.PersonaFisica(anagraficaazienda.TipoSoggetto))
            {
                pdf.AggiuntiTesto(16, 9, anagraficaazienda.Cognome);
                pdf.AggiuntiTesto(46, 9, anagraficaazienda.Nome);
                // The birthplace is found by CodiceCatastale in ListaComuni. If there is no match,
                // the town name and its code are left blank.
                comuneazienda = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaazienda.LuogoNascita);
                if (comuneazienda != null)
                {
                    pdf.AggiuntiTesto(16, 12, comuneazienda.Descrizione);
                    pdf.AggiuntiTesto(45, 12, comuneazienda.CodiceAuto);
                }
                // Dates print as "dd MM yyyy". For example, 5 March 1980 becomes "05 03 1980".
                if (anagraficaazienda.DataNascita.HasValue) pdf.AggiuntiTesto(51, 12, anagraficaazienda.DataNascita.Value.ToString("dd MM yyyy"));
                // Any value other than "M", including null or empty, marks the second box. The
                // appointed person below is handled more strictly.
                if (anagraficaazienda.Sesso == "M") pdf.AggiuntiTesto(65, 12, "X");
                else
                    pdf.AggiuntiTesto(69, 12, "X");
            }
            else
                pdf.AggiuntiTesto(16, 9, anagraficaazienda.RagionprineVane);
            pdf.AggiuntiTesto(16, 15, anagraficaazienda.CodiceFiscale);
            pdf.AggiuntiTesto(45, 15, anagraficaazienda.CodiceAttivita);
            pdf.AggiuntiTesto(53, 15, anagraficaazienda.Telefono);
            pdf.AggiuntiTesto(16, 18, anagraficaazienda.Email);
            pdf.AggiuntiTesto(18, 22, anagraficaazienda.Stato);
            pdf.AggiuntiTesto(24, 22, anagraficaazienda.Natura);
            pdf.AggiuntiTesto(32, 22, anagraficaazienda.Situazione);
            // The appointed-person block comes from anagraficacarica, and the role code and dates
            // come from carica.
            pdf.AggiuntiTesto(16, 25, anagraficacarica.CodiceFiscale);
            pdf.AggiuntiTesto(39, 25, carica.Carica.ToString());
            if (carica.DataAperturaFallimento.HasValue) pdf.AggiuntiTesto(45, 25, carica.DataAperturaFallimento.Value.ToString("dd MM yyyy"));
            if (carica.DataNomina.HasValue) pdf.AggiuntiTesto(60, 25, carica.DataNomina.Value.ToString("dd MM yyyy"));
            pdf.AggiuntiTesto(16, 28, anagraficacarica.Cognome);
            pdf.AggiuntiTesto(45, 28, anagraficacarica.Nome);
            // Only "M" or "F" marks a box here. Any other value leaves both boxes empty.
            if (anagraficacarica.Sesso == "M") pdf.AggiuntiTesto(64, 28, "X");
            if (anagraficacarica.Sesso == "F") pdf.AggiuntiTesto(69, 28, "X");
            if (anagraficacarica.DataNascita.HasValue) pdf.AggiuntiTesto(16, 31, anagraficacarica.DataNascita.Value.ToString("dd MM  yyyy"));
            // An empty birthplace skips the lookup. This lookup searches ListaComuniNascita, while
            // the company's lookup searches ListaComuni.
            if (!string.IsNullOrEmpty(anagraficacarica.LuogoNascita))
            {
                Comuni codcom = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == anagraficacarica.LuogoNascita);
                if (codcom != null)
                {
                    pdf.AggiuntiTesto(30, 31, codcom.Descrizione);
                    pdf.AggiuntiTesto(65,31,codcom.CodiceAuto);
                }
            }

            pdf.AggiuntiTesto(48, 34, anagraficacarica.DescrizioneComuneLegale);
            pdf.AggiuntiTesto(37, 37, anagraficacarica.TelefonoDomicilio);
            // One box for each of the ST, SV, SX and SY sections, taken from the frontispiece
            // flags.
            if (frontespizio.swQuadroST.GetValueOrDefault()) pdf.AggiuntiTesto(56, 40, "X");
            if (frontespizio.swQuadroSV.GetValueOrDefault()) pdf.AggiuntiTesto(59, 40, "X");
            if (frontespizio.swQuadroSX.GetValueOrDefault()) pdf.AggiuntiTesto(62, 40, "X");
            if (frontespizio.swQuadroSY.GetValueOrDefault()) pdf.AggiuntiTesto(66, 40, "X");
            if (frontespizio.swDipendente.GetValueOrDefault()) pdf.AggiuntiTesto(16, 42, "X");
            if (frontespizio.swAutonomo.GetValueOrDefault()) pdf.AggiuntiTesto(22, 42, "X");
            if (frontespizio.swIncaricatoGestioneSeparata.GetValueOrDefault()) pdf.AggiuntiTesto(69, 42, "X");
            // Two fixed rows, 45 and 47, each carry another subject's fiscal code and its own set
            // of separate-handling boxes.
            pdf.AggiuntiTesto(16, 45, frontespizio.CodiceFiscaleAltroSoggetto);
            if (frontespizio.swSostitutoGestioneSeparata1.GetValueOrDefault()) pdf.AggiuntiTesto(34, 45, "X");
            if (frontespizio.swSeparataLD.GetValueOrDefault()) pdf.AggiuntiTesto(43, 45, "X");
            if (frontespizio.swSeparataLA.GetValueOrDefault()) pdf.AggiuntiTesto(49, 45, "X");
            if (frontespizio.swSeparataCapitali.GetValueOrDefault()) pdf.AggiuntiTesto(55, 45, "X");
            if (frontespizio.swSeparataLocazioni.GetValueOrDefault()) pdf.AggiuntiTesto(60, 45, "X");
            if (frontespizio.swSeparataAltre.GetValueOrDefault()) pdf.AggiuntiTesto(66, 45, "X");
            pdf.AggiuntiTesto(16, 47, frontespizio.CodiceFiscaleAltroSoggetto2);
            if (frontespizio.swSostitutoGestioneSeparata2.GetValueOrDefault()) pdf.AggiuntiTesto(34, 47, "X");
            if (frontespizio.swSeparataLD2.GetValueOrDefault()) pdf.AggiuntiTesto(41, 47, "X");
            if (frontespizio.swSeparataLA2.GetValueOrDefault()) pdf.AggiuntiTesto(47, 47, "X");
            if (frontespizio.swSeparataCapitali2.GetValueOrDefault()) pdf.AggiuntiTesto(55, 47, "X");
            if (frontespizio.swSeparataLocazioni2.GetValueOrDefault()) pdf.AggiuntiTesto(62, 47, "X");
            if (frontespizio.swSeparataAltre2.GetValueOrDefault()) pdf.AggiuntiTesto(68, 47, "X");
            // A missing TipologiaInvio prints as "1". A set value prints as its number, so 3 gives
            // "3".
            string codiceinvio = !frontespizio.TipologiaInvio.HasValue ? "1" : frontespizio.TipologiaInvio.Value.ToString();
            // These three values also pass the named arguments px: 0 and py: 4, unlike the other
            // fields on the page.
            pdf.AggiuntiTesto(8, 42, codiceinvio.ToString(), px: 0, py: 4);
            if (frontespizio.NonTrasmissioneQuadri.HasValue) pdf.AggiuntiTesto(8, 47, frontespizio.NonTrasmissioneQuadri.ToString(), px: 0, py: 4);
            if (frontespizio.swAttestazione.GetValueOrDefault()) pdf.AggiuntiTesto(8, 52, "X", px: 0, py: 4);
            // Up to five auditors are printed, on rows 53, 55, 57, 59 and 61. Each row appears
            // only when its SoggettoRevisore is set, and shows that value followed by the matching
            // fiscal code.
            if (frontespizio.SoggettoRevisore1.HasValue)
            {
                pdf.AggiuntiTesto(16, 53, frontespizio.SoggettoRevisore1.ToString());
                pdf.AggiuntiTesto(20, 53, frontespizio.CodiceFiscaleRevisore1);
            }
            if (frontespizio.SoggettoRevisore2.HasValue)
            {
                pdf.AggiuntiTesto(16, 55, frontespizio.SoggettoRevisore2.ToString());
                pdf.AggiuntiTesto(20, 55, frontespizio.CodiceFiscaleRevisore2);
            }
            if (frontespizio.SoggettoRevisore3.HasValue)
            {
                pdf.AggiuntiTesto(16, 57, frontespizio.SoggettoRevisore3.ToString());
                pdf.AggiuntiTesto(20, 57, frontespizio.CodiceFiscaleRevisore3);
            }
            if (frontespizio.SoggettoRevisore4.HasValue)
            {
                pdf.AggiuntiTesto(16, 59, frontespizio.SoggettoRevisore4.ToString());
                pdf.AggiuntiTesto(20, 59, frontespizio.CodiceFiscaleRevisore4);
            }
            if (frontespizio.SoggettoRevisore5.HasValue)
            {
                pdf.AggiuntiTesto(16, 61, frontespizio.SoggettoRevisore5.ToString());
                pdf.AggiuntiTesto(20, 61, frontespizio.CodiceFiscaleRevisore5);
            }
            //quadro dati riservati alla fornitura   
            pdf.NuovaPagina();
            // The second page holds the intermediary who files the return, the filing commitment
            // and its date, the CAF and the professional who signs off.
            pdf.AggiuntiTesto(48, 6, frontespizio.CodiceFiscaleIntermediario);
            if (frontespizio.ImpegnoATrasmettere.HasValue) pdf.AggiuntiTesto(69, 8, frontespizio.ImpegnoATrasmettere.ToString());
            if (frontespizio.swRicezioneAvviso.GetValueOrDefault()) pdf.AggiuntiTesto(69, 10, "X");
            if (frontespizio.DataImpegno.HasValue) pdf.AggiuntiTesto(23, 12, frontespizio.DataImpegno.Value.ToString("dd MM yyyy"));
            // The CAF code and description are read through out parameters using IdCaf. The
            // description is printed to the right of the code.
            if (frontespizio.IdCaf.HasValue)
            {
                string codcaf,decrcaf;
                provider.GetDatiCaf(frontespizio.IdCaf.Value, out  codcaf, out  decrcaf);
                pdf.AggiuntiTesto(64, 14, decrcaf);
                pdf.AggiuntiTesto(16, 14, codcaf);
            }
            pdf.AggiuntiTesto(16,17,frontespizio.CodiceFiscaleProfessionistaVisto);
           

            // The filled page stream is appended to the shared merge. The order of these calls
            // sets the page order of the final file.
            Pdf770.AggiungiPdf(pdf.StreamPdf());


        }
        /// <summary>
        /// Prints the 770 for one company, or for all of them, into a single PDF. It returns early
        /// if the file dialog is cancelled or an old file cannot be deleted.
        /// </summary>
        private void Stampa7702020()
        {
            ObservableCollection<Aziende> listadastampare = null;
            // The "C" order sorts by Codice; any other order sorts by RagionprineVane.
            if (OrdineStampaAziende.Codice == "C")
                listadastampare = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.Codice));
            else
                listadastampare = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.RagionprineVane));
            // When AziendaStampa is set, the sorted list is replaced by the one matching company
            // from ListaAziende.
            if (AziendaStampa != null)
            {
                listadastampare = new ObservableCollection<Aziende>(ListaAziende.Where(x => x.Id == AziendaStampa.Id));
            }
            else
                listadastampare = new ObservableCollection<Aziende>(listadastampare);
            // The base path is \\server\share\StampeExport. A single company adds a four-digit
            // folder; for example, Codice 7 gives "Azienda 0007". The model year is then added as
            // a further folder.
            string percorso = @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\" + "StampeExport";
            if (AziendaStampa != null) percorso = percorso + @"\" + "Azienda " + AziendaStampa.Codice.ToString("0000");
            percorso = percorso + @"\" + AnnoModello.ToString("0000");
            // The folder is created only when printing without preview. In the other mode
            // Varie.SalvaFile picks the location.
            if (swSenzaVisualizzazione.GetValueOrDefault())
            {
                if (!Directory.Exists(percorso)) Directory.CreateDirectory(percorso);

            }
            // The file name is "770" followed by the year, for example "7702020".
            string nomefile770 = "770" + AnnoModello.ToString();
            if (!swSenzaVisualizzazione.GetValueOrDefault())
                nomefile770 = Varie.SalvaFile(percorso, nomefile770, "PDF");
            else
                nomefile770 = percorso + "\\" + nomefile770 + ".PDF";

            // A null name from SalvaFile ends the print before any file is touched.
            if (nomefile770 == null) return;
            // Any old file is deleted first. An IOException is taken to mean the file is open
            // elsewhere: the user is told and nothing is printed.
            if (File.Exists(nomefile770))
            {
                try
                {
                    File.Delete(nomefile770);
                }
                catch (IOException)
                {
                    MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }
            // Pdf770 is the merge target passed to every section printer below.
            Pdf770 = new MergePdf(nomefile770);
            // Each company's sections are added in the same order, so the pages stay grouped by
            // company.
            foreach (var azienda in listadastampare)
            {
                //frontespizio
                if (swStampaFrontespizio)
                {
                    // tipostampa is appended to the progress text shown for each frontispiece.
                    this.StringaStampa = "Frontespizio " + azienda.RagionprineVane + tipostampa;
                    StampaFrontespizio2020(Pdf770, azienda);

                }
                //quadro ST
                if (swStampaST)
                {
                    ObservableCollection<Quadrost> elencost = new ObservableCollection<Quadrost>();
                    ObservableCollection<Quadrost2> elencost2 = new ObservableCollection<Quadrost2>();
                    this.StringaStampa = azienda.RagionprineVane + " - Caricamento dati quadro ST...";
                    // Both ST lists are loaded for the same company and income year before they
                    // are grouped.
                    elencost = provider.GetElencoST(azienda.Id, AnnoRedditi);
                    elencost2 = provider.GetElencoST2(azienda.Id, AnnoRedditi);
                    if ((elencost != null && elencost.Count > 0) || (elencost2 != null || elencost2.Count > 0))
                    {
                        // The IdEstinto values from both ST lists are joined, so an id that
                        // appears only in the second list still gets printed. A null id counts as
                        // bridator own group.
                        var lista = new ObservableCollection<int?>(elencost.Select(x => x.IdEstinto).Distinct());
                        foreach (int? idcorrezione in elencost2.Select(x => x.IdEstinto).Distinct())
                        {
                            if (!lista.Contains(idcorrezione)) lista.Add(idcorrezione);
                        }
                        // OrderBy on int? puts a null IdEstinto first, ahead of the numeric ids in
                        // ascending order.
                        foreach (var idestinto in lista.OrderBy(x => x))
                        {
                            // Each IdEstinto gets bridator own ST printout, built from the matching
                            // rows of both lists.
                            stampaST2020(Pdf770, azienda, new ObservableCollection<Quadrost>(elencost.Where(x => x.IdEstinto == idestinto)), new ObservableCollection<Quadrost2>(elencost2.Where(x => x.IdEstinto == idestinto)), idestinto);
                        }
                    }
                }
                //sostituti
                if (swStampaSV)
                {
                    ObservableCollection<Quadrosv> elencosv = new ObservableCollection<Quadrosv>();
                    this.StringaStampa = azienda.RagionprineVane + " - Caricamento dati quadro SV...";
                    elencosv = provider.GetElencoSV(azienda.Id, AnnoRedditi);
                    if (elencosv != null || elencosv.Count > 0)
                    {
                        // The SV rows are grouped by distinct IdEstinto in the same way as ST,
                        // with null coming first.
                        var lista = new ObservableCollection<int?>(elencosv.Select(x => x.IdEstinto).Distinct());
                        foreach (var idestinto in lista.OrderBy(x => x))
                        {
                            // Each IdEstinto gets bridator own SV printout, built from the rows that
                            // carry it.
                            stampaSV2020(Pdf770, azienda, new ObservableCollection<Quadrosv>(elencosv.Where(x => x.IdEstinto == idestinto)), idestinto);
                        }
                    }

                }
                //quadro SX
                if (swStampaSX)
                {
                    this.StringaStampa = azienda.RagionprineVane + " - Caricamento dati quadro SX...";
                    // The SX header is loaded first, because its detail rows are looked up by the
                    // header's Id.
                    Testatasx quadrosx = provider.GetQuadroSX(azienda.Id, AnnoRedditi);
                    // SX is printed only when a header exists, and bridator detail rows are loaded by
                    // that header's Id.
                    if (quadrosx != null)
                    {
                        ObservableCollection<Dettagliosx> listadettagliosx = provider.GetRighiSX(quadrosx.Id);
                        stampaSX2020(Pdf770, azienda, quadrosx, listadettagliosx);
                    }
                }
                //quadro SY
                if (swStampaSY)
                {
                    Quadrosy quadrosy = new Quadrosy();
                    this.StringaStampa = azienda.RagionprineVane + " - Caricamento dati quadro SY...";
                    quadrosy = provider.GetQuadroSY(azienda.Id, AnnoRedditi);
                    // The Quadrosy created above is replaced by the provider result. SY is printed
                    // only when that result is non-null and has a nonzero Id.
                    if (quadrosy != null && quadrosy.Id != 0)
                    {
                        stampaSY(Pdf770, azienda, quadrosy);
                    }
                }
                
            }
            this.StringaStampa = "Preparazione file Pdf...";
            // All pages collected for all companies are joined here into nomefile770.
            Pdf770.MergeDocs();
            // The finished file is opened only when preview is on. Otherwise it simply stays in
            // the export folder.
            if (!swsenzavisualizzazione.GetValueOrDefault())
            {
                this.StringaStampa = "Apertura file Pdf...";
                Varie.ProcessStart(nomefile770);
            }
        }
        //Dichiarazioni 770/2020
    }
}
