/*
 * Builds one PDF of the 770 return for a model year, covering one company or all of them.
 * Stampa7702021 orders and filters the companies, works out the output file, and creates the
 * shared MergePdf in Pdf770. It then appends, for each company, the sections whose sw flags are
 * set, in a fixed order: front pages, ST, SV, SX, SY. StampaFrontespizio2021 fills a two-page
 * template by writing values at positions with AggiuntiTesto and adds its stream to that merger.
 * MergeDocs runs once at the end, and StringaStampa is updated before each phase as a progress
 * message.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using LibreriaPDF;
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM
    {

        /// <summary>
        /// Adds the front pages for one company to Pdf770. It reads three sets of data from the
        /// provider: the front-page record, the company's registry data, and the data of the office
        /// holder, whose role comes back through the out parameter ruolo.
        /// </summary>
        private void StampaFrontespizio2021(MergePdf Pdf770, Aziende aziendadastampare)
        {
            Frontespizio770 testata = null;
            Anagrafica anagraficacarica = null;
            Libreria.Model.aziendecarichprinevani ruolo = null;
            DichiarazioniAnnuali.Model.AziendaStampa anagraficaazienda = null;
            GestioneAnagrafica.Model.Comuni comune = null;
            GestioneAnagrafica.Model.Comuni comunenascita = null;

            // The template name is the fixed prefix plus the model year, so AnnoModello 2021 gives
            // "FRONTESPIZIO2021" and each model year needs its own template.
            ClonePdf clone770 = new ClonePdf("FRONTESPIZIO" + AnnoModello.ToString());

            String stringa = String.Empty;

            if (testata == null)
            {
                testata = provider.GetFrontespizio(aziendadastampare.Id, AnnoRedditi);
                // A record with Id 0 means no front page is saved for this company and year, so
                // nothing is added here, while the caller still prints the company's other
                // sections.
                if(testata.Id==0) return;
            }

            if (anagraficacarica == null)
            {
                anagraficacarica = provider.GetAnagraficaCarica(aziendadastampare.Id, out ruolo, annoredditi);
            }
            if (anagraficaazienda == null)
                anagraficaazienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);


            clone770.SpostamentoX = 4;

            // Starts the first page; every following AggiuntiTesto takes its first two arguments
            // as a position on the current page until the next NuovaPagina.
            clone770.NuovaPagina();

            clone770.AggiuntiTesto(15, 3, aziendadastampare.CodiceFiscale);
            // Only a flag equal to true prints an X; false, or null on a nullable flag, leaves the
            // box empty.
            if (testata.swCorrettivaTermini == true)
                clone770.AggiuntiTesto(20, 6, "X");

            if (testata.swIntegrativa == true)
                clone770.AggiuntiTesto(29, 6, "X");

            if (testata.EventiEccezionali != null)
                clone770.AggiuntiTesto(68, 6, testata.EventiEccezionali.Value.ToString());

            // Concatenation turns a null part into an empty string, so a null IdentificativoInvio
            // with ProgressivoInvio 3 prints "/3".
            if (testata.IdentificativoInvio != null || testata.ProgressivoInvio != null)
                clone770.AggiuntiTesto(41, 6, testata.IdentificativoInvio + "/" + testata.ProgressivoInvio);

            // The persona fisica layout splits surname and name and adds birth place, date and
            // sex. Any other subject type prints only RagionprineVane in the surname position.
            if (GestioneAnagrafica.Varie.PersonaFisica(anagraficaazienda.TipoSoggetto))
            {
                // persona fisica
                clone770.AggiuntiTesto(16, 9, anagraficaazienda.Cognome);
                clone770.AggiuntiTesto(46, 9, anagraficaazienda.Nome);

                // The birth place is stored as a cadastral code and resolved against the cached
                // ListaComuni; with no match, both birth place fields stay blank.
                comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaazienda.LuogoNascita);
                if (comune != null)
                {
                    clone770.AggiuntiTesto(16, 12, comune.Descrizione);
                    clone770.AggiuntiTesto(45, 12, comune.CodiceAuto);
                }
                if (anagraficaazienda.DataNascita != null)
                    clone770.AggiuntiTesto(51, 12, anagraficaazienda.DataNascita.Value.ToString("dd MM yyyy"));
                // Any value other than "M", including null or empty, marks the second box.
                if (anagraficaazienda.Sesso == "M")
                    clone770.AggiuntiTesto(65, 12, "X");
                else
                    clone770.AggiuntiTesto(69, 12, "X");
            }
            else
                clone770.AggiuntiTesto(16, 9, anagraficaazienda.RagionprineVane);



            // These registry fields are printed for every subject type, after either layout above.
            clone770.AggiuntiTesto(16, 15, anagraficaazienda.CodiceFiscale);
            clone770.AggiuntiTesto(45, 15, anagraficaazienda.CodiceAttivita);
            clone770.AggiuntiTesto(53, 15, anagraficaazienda.Telefono);
            clone770.AggiuntiTesto(16, 18, anagraficaazienda.Email);
            clone770.AggiuntiTesto(18, 22, anagraficaazienda.Stato);
            clone770.AggiuntiTesto(24, 22, anagraficaazienda.Natura);
            clone770.AggiuntiTesto(32, 22, anagraficaazienda.Situazione);

            // ruolo was filled by the out parameter of GetAnagraficaCarica, and supplies the
            // office code and the two optional dates on this row.
            clone770.AggiuntiTesto(16, 25, anagraficacarica.CodiceFiscale);
            clone770.AggiuntiTesto(39, 25, ruolo.Carica.ToString());
            if (ruolo.DataAperturaFallimento != null)
                clone770.AggiuntiTesto(45, 25, ruolo.DataAperturaFallimento.Value.ToString("dd MM yyyy"));
            if (ruolo.DataNomina != null)
                clone770.AggiuntiTesto(60, 25, ruolo.DataNomina.Value.ToString("dd MM yyyy"));

            clone770.AggiuntiTesto(16, 28, anagraficacarica.Cognome);
            clone770.AggiuntiTesto(45, 28, anagraficacarica.Nome);
            // Unlike the company block, the office holder gets a mark only for exactly "M" or "F";
            // any other value leaves both boxes empty.
            if (anagraficacarica.Sesso == "M")
                clone770.AggiuntiTesto(64, 28, "X");
            if (anagraficacarica.Sesso == "F")
                clone770.AggiuntiTesto(69, 28, "X");
            if (anagraficacarica.DataNascita != null)
                clone770.AggiuntiTesto(16, 31, anagraficacarica.DataNascita.Value.ToString("dd MM  yyyy"));
            if (!String.IsNullOrEmpty(anagraficacarica.LuogoNascita))
            {
                // Here the lookup uses ListaComuniNascita, while the company's birth place above
                // uses ListaComuni.
                comunenascita = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == anagraficacarica.LuogoNascita);
                clone770.AggiuntiTesto(30, 31, comunenascita.Descrizione);
                clone770.AggiuntiTesto(65, 31, comunenascita.CodiceAuto);
            }
            clone770.AggiuntiTesto(48, 34, anagraficacarica.DescrizioneComuneLegale);
            clone770.AggiuntiTesto(37, 37, anagraficacarica.TelefonoDomicilio);

            // The ST, SV, SX and SY boxes on this row are set from the record's flags,
            // independently of which sections the caller actually prints.
            if (testata.swQuadroST == true)
                clone770.AggiuntiTesto(56, 40, "X");

            if (testata.swQuadroSV == true)
                clone770.AggiuntiTesto(59, 40, "X");

            if (testata.swQuadroSX == true)
                clone770.AggiuntiTesto(62, 40, "X");

            if (testata.swQuadroSY == true)
                clone770.AggiuntiTesto(66, 40, "X");


            if (testata.swDipendente == true)
                clone770.AggiuntiTesto(16, 42, "X");

            if (testata.swAutonomo == true)
                clone770.AggiuntiTesto(22, 42, "X");

            if (testata.swIncaricatoGestioneSeparata == true)
                clone770.AggiuntiTesto(69, 42, "X");

            // Two rows, 45 and 47, each hold another subject's tax code, a flag and five section
            // marks. The tax code is written even when every flag on its row is false, and the
            // mark positions differ slightly between the rows.
            clone770.AggiuntiTesto(16, 45, testata.CodiceFiscaleAltroSoggetto);

            if (testata.swSostitutoGestioneSeparata1 == true)
                clone770.AggiuntiTesto(34, 45, "X");

            if (testata.swSeparataLD == true)
                clone770.AggiuntiTesto(43, 45, "X");
            if (testata.swSeparataLA == true)
                clone770.AggiuntiTesto(49, 45, "X");

            if (testata.swSeparataCapitali == true)
                clone770.AggiuntiTesto(55, 45, "X");

            if (testata.swSeparataLocazioni == true)
                clone770.AggiuntiTesto(60, 45, "X");

            if (testata.swSeparataAltre == true)
                clone770.AggiuntiTesto(66, 45, "X");

            clone770.AggiuntiTesto(16, 47, testata.CodiceFiscaleAltroSoggetto2);

            if (testata.swSostitutoGestioneSeparata2 == true)
                clone770.AggiuntiTesto(34, 47, "X");

            if (testata.swSeparataLD2 == true)
                clone770.AggiuntiTesto(41, 47, "X");

            if (testata.swSeparataLA2 == true)
                clone770.AggiuntiTesto(47, 47, "X");

            if (testata.swSeparataCapitali2 == true)
                clone770.AggiuntiTesto(55, 47, "X");

            if (testata.swSeparataLocazioni2 == true)
                clone770.AggiuntiTesto(62, 47, "X");

            if (testata.swSeparataAltre2 == true)
                clone770.AggiuntiTesto(68, 47, "X");


            // A null TipologiaInvio prints the default "1"; otherwise its value is printed, so 2
            // prints "2".
            stringa = testata.TipologiaInvio == null ? "1" : testata.TipologiaInvio.Value.ToString();

            clone770.AggiuntiTesto(8, 42, stringa.ToString(), 0, 4, false);

            if (testata.NonTrasmissioneQuadri != null)
                clone770.AggiuntiTesto(8, 47, testata.NonTrasmissioneQuadri.ToString(), 0, 4, false);

            if (testata.swAttestazione == true)
                clone770.AggiuntiTesto(8, 52, "X", 0, 4, false);

            // Each of the five auditor slots prints bridator code and tax code only when the code is
            // set; a tax code without a code is not printed.
            if (testata.SoggettoRevisore1 != null)
            {
                clone770.AggiuntiTesto(16, 53, testata.SoggettoRevisore1.ToString());
                clone770.AggiuntiTesto(20, 53, testata.CodiceFiscaleRevisore1);
            }


            if (testata.SoggettoRevisore2 != null)
            {
                clone770.AggiuntiTesto(16, 55, testata.SoggettoRevisore2.ToString());
                clone770.AggiuntiTesto(20, 55, testata.CodiceFiscaleRevisore2);
            }

            if (testata.SoggettoRevisore3 != null)
            {
                clone770.AggiuntiTesto(16, 57, testata.SoggettoRevisore3.ToString());
                clone770.AggiuntiTesto(20, 57, testata.CodiceFiscaleRevisore3);
            }

            if (testata.SoggettoRevisore4 != null)
            {
                clone770.AggiuntiTesto(16, 59, testata.SoggettoRevisore4.ToString());
                clone770.AggiuntiTesto(20, 59, testata.CodiceFiscaleRevisore4);
            }

            if (testata.SoggettoRevisore5 != null)
            {
                clone770.AggiuntiTesto(16, 61, testata.SoggettoRevisore5.ToString());
                clone770.AggiuntiTesto(20, 61, testata.CodiceFiscaleRevisore5);
            }

            // The second page holds the intermediary's commitment, the CAF data and the tax code
            // of the professional.
            clone770.NuovaPagina();


            clone770.AggiuntiTesto(48, 6, testata.CodiceFiscaleIntermediario);

            if (testata.ImpegnoATrasmettere != null)
                clone770.AggiuntiTesto(69, 8, testata.ImpegnoATrasmettere.ToString());

            if (testata.swRicezioneAvviso == true)
                clone770.AggiuntiTesto(69, 10, "X");

            if (testata.DataImpegno != null)
                clone770.AggiuntiTesto(23, 12, testata.DataImpegno.Value.ToString("dd MM yyyy"));

            if (testata.IdCaf != null)
            {
                String codfiscaf, ragsoccaf;
                // The CAF tax code and business name come back through out parameters keyed by
                // IdCaf; both are written on row 14, the name further right.
                provider.GetDatiCaf(testata.IdCaf.Value, out codfiscaf, out ragsoccaf);
                clone770.AggiuntiTesto(64, 14, ragsoccaf);
                clone770.AggiuntiTesto(16, 14, codfiscaf);
            }

            clone770.AggiuntiTesto(16, 17, testata.CodiceFiscaleProfessionistaVisto);
           
            // The finished clone is handed over as a stream. Nothing reaches the output file until
            // MergeDocs runs in Stampa7702021.
            Pdf770.AggiungiPdf(clone770.StreamPdf());
        }

        private void Stampa7702021()
        {
            ObservableCollection<Aziende> tabaz = null;
            // Codice "C" sorts by company code; any other value sorts by RagionprineVane.
            if (OrdineStampaAziende.Codice == "C")
                tabaz = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.Codice));
            else
                tabaz = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.RagionprineVane));

            // A chosen company filters the sorted list down to that Id. If the company is not in
            // ListaAziende, the list is empty and the PDF gets no pages.
            if (AziendaStampa != null) { tabaz = new ObservableCollection<Aziende>(tabaz.Where(x => x.Id == AziendaStampa.Id)); }


            // The path is the shared folder's StampeExport, then "Azienda 0007" for a single
            // company with Codice 7, then the year, for example "2021".
            String perccartela = (@"\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\StampeExport");
            if (AziendaStampa != null)
                perccartela = perccartela + @"\Azienda " + AziendaStampa.Codice.ToString("0000");
            perccartela = perccartela + @"\" + AnnoModello.ToString("0000");
            // The folder is created only in no-display mode, where the path is used directly;
            // otherwise it is only passed to SalvaFile with the suggested name.
            if (swSenzaVisualizzazione == true)
            {
                if (Directory.Exists(perccartela) == false)
                    Directory.CreateDirectory(perccartela);
            }

            String nomepdf770 = "770" + AnnoModello.ToString();


            // In interactive mode SalvaFile returns the chosen path. Unattended mode builds, for
            // example, ...\2021\7702021.PDF.
            if (swSenzaVisualizzazione != true)
                nomepdf770 = Libreria.Varie.SalvaFile(perccartela, nomepdf770, "PDF");
            else
                nomepdf770 = perccartela + "\\" + nomepdf770 + ".PDF";

            // A null name, as SalvaFile may return, ends the print before any file is touched.
            if (nomepdf770 == null) return;

            // An old file is deleted before the merger is created. An IOException shows the
            // message and stops the whole print, so no company is processed.
            if (File.Exists(nomepdf770))
            {
                try
                {
                    File.Delete(nomepdf770);
                }
                catch (IOException)
                {
                    MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", Libreria.InfoGlobali.TitoloMessaggio);
                    return;
                }
            }
            // Pdf770 is a member, and the section printers receive it as a parameter to append
            // their pages.
            Pdf770 = new MergePdf(nomepdf770);


            foreach (Aziende aziendadastampare in tabaz)
            {
                if (swStampaFrontespizio)
                {
                    // tipostampa is appended only when it is not null; otherwise nothing is added
                    // to the progress text.
                    StringaStampa = "Frontespizio " + aziendadastampare.RagionprineVane + ((tipostampa==null) ? "" : tipostampa.ToString());
                    StampaFrontespizio2021(Pdf770, aziendadastampare);                    
                }

                if (swStampaST)
                {
                    ObservableCollection<Quadrost> elencost1U = new ObservableCollection<Quadrost>();
                    ObservableCollection<Quadrost2> elencost2U = new ObservableCollection<Quadrost2>();

                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati quadro ST...";
                    elencost1U = provider.GetElencoST(aziendadastampare.Id, AnnoRedditi);
                    elencost2U = provider.GetElencoST2(aziendadastampare.Id, AnnoRedditi);

                    // Both ST lists must be non-null; an empty list is allowed and simply
                    // contributes no ids.
                    if (elencost1U != null && elencost2U != null)
                    {
                        // The ids of both lists are joined without duplicates, with null kept as
                        // an id. For example, {1,null} and {2,1} give {1,null,2}, which then
                        // prints in the order null, 1, 2, since null sorts first.
                        ObservableCollection<int?> idestinti = new ObservableCollection<int?>(elencost1U.Select(x => x.IdEstinto).Distinct());
                        foreach (int? x in elencost2U.Select(x => x.IdEstinto).Distinct())
                        {
                            if (idestinti.Contains(x) == false) idestinti.Add(x);
                        }

                        foreach (int? idestinto in idestinti.OrderBy(x => x))
                        {
                            // Rows are split per id, so for an id found in only one list the other
                            // collection is empty.
                            var tab1 = elencost1U.Where(x => x.IdEstinto == idestinto);
                            var tab2 = elencost2U.Where(x => x.IdEstinto == idestinto);
                            stampaST2021(Pdf770, aziendadastampare, new ObservableCollection<Quadrost>(tab1), new ObservableCollection<Quadrost2>(tab2), idestinto);
                        }
                    }

                }

                if (swStampaSV)
                {
                    ObservableCollection<Quadrosv> elencoSV = new ObservableCollection<Quadrosv>();
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati quadro SV...";
                    elencoSV = provider.GetElencoSV(aziendadastampare.Id, AnnoRedditi);
                    // Unlike ST, SV also requires a non-empty list before grouping by IdEstinto.
                    if (elencoSV != null && elencoSV.Count > 0)
                    {
                        ObservableCollection<int?> estinti = new ObservableCollection<int?>(elencoSV.Select(x => x.IdEstinto).Distinct());

                        foreach ( int? idestinto in estinti.OrderBy(x => x))
                        {
                            var tabsv = elencoSV.Where(x => x.IdEstinto == idestinto);
                          
                            stampaSV2021(Pdf770, aziendadastampare, new ObservableCollection<Quadrosv>(tabsv), idestinto);
                        }
                    }

                    
                }

                if (swStampaSX)
                {
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati quadro SX...";
                    Testatasx testatasx = provider.GetQuadroSX(aziendadastampare.Id, AnnoRedditi);
                    // SX rows are fetched only once the SX record exists, since they are keyed by
                    // bridator Id.
                    if (testatasx != null)
                    {
                        // Without an SX record there are no rows to fetch and no SX pages for this
                        // company.
                        ObservableCollection<Dettagliosx> righisx = provider.GetRighiSX(testatasx.Id);
                        stampaSX2021(Pdf770, aziendadastampare, testatasx, righisx);
                    }
                }

                if (swStampaSY)
                {
                    Quadrosy quadrosy = new Quadrosy();
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati quadro SY...";
                    quadrosy = provider.GetQuadroSY(aziendadastampare.Id, AnnoRedditi);
                    // Id 0 is treated the same as null: no saved SY data and no SY pages.
                    if (quadrosy != null && quadrosy.Id != 0)
                    {
                        stampaSY(Pdf770, aziendadastampare, quadrosy);
                    }

                }
            }
            StringaStampa = "Preparazione file Pdf...";

            // Runs once after every company, combining all appended streams into the file chosen
            // above.
            Pdf770.MergeDocs();

            if (swsenzavisualizzazione != true)
            {
                StringaStampa = "Apertura file Pdf...";
                // The file is opened only when the no-display flag is not set.
                Libreria.Varie.ProcessStart(nomepdf770);
            }

        }
    }
}
