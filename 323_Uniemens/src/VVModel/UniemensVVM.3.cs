using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Windows;
using Libreria;
using Main;
using Uniemens.DialogRicerca;
using Uniemens.Model;
using ControlliTelematici.VVModel;

namespace Uniemens.VVModel
{
    public partial class UniemensVVM : ZENRELORModel
    {
        void DialogClosedStudio(IUniemensModalDialogHost dialogHost)
        {
            // An empty return value means the dialog was closed with no choice, and the current
            // studio is left unchanged.
            string idstudio = ((UCUniemensModelDialog)dialogHost.HostedContent).ValoreRitorno;

            if (String.IsNullOrEmpty(idstudio))
                return;
            // The returned id must be numeric, since Convert.ToInt32 throws on any other text.
            Studio temp = LStudio.FirstOrDefault(z => z.Id == System.Convert.ToInt32(idstudio));
            // A clone is kept so that edits to the current studio do not change the entry in
            // LStudio.
            StudioCorrente = (Studio)temp.Clone();

        }

        bool CanCreaFileUniemens()
        {
            // Generation is allowed only once a filing office is set. Without any entity row, it
            // stays empty until the user fills it in.
            if (UniemensGenerazioneCorrente == null) return false;
            return !string.IsNullOrEmpty(UniemensGenerazioneCorrente.SedePresentazione);
        }

        void GeneraUniemens()
        {
            // Each generation starts from a fresh object and with no correction selected, so
            // settings from an earlier run are not carried over.
            UniemensGenerazioneCorrente = new Uniemensgenerazione();
            UniemensCorrezioneCorrente = null;
            //ho inserito automaticamente la sede di presentazione
            if (AziendaCorrente.AziendeEnti != null)
            {
                // The filing office always comes from the first entity row only. Matricola must be
                // at least 2 characters or Substring throws. Example: "1234567890" gives "12" +
                // "90" = "1290".
                Aziendeenti ee = AziendaCorrente.AziendeEnti.FirstOrDefault();
                if (ee != null)
                    UniemensGenerazioneCorrente.SedePresentazione = ee.Matricola.Substring(0, 2) + ee.Matricola.Substring(ee.Matricola.Length - 2, 2);
            }

            // The tag table is built only once and reused on later generations.
            if (LUniemensgenerazioneTAG == null)
                CaricaLUniemensgenerazioneTAG();
            // The check flag is only ever raised here, never cleared, and the object was just
            // created, so it mirrors swControllabile.
            if (swControllabile)
                UniemensGenerazioneCorrente.swControlloFile = true;
            InfoPage.VediPage<UCUniemensGeneraFile>(ListaUC, this);

        }

        /// <summary>
        /// This maps each Tipo code to the element names used for bridator description, reason code and
        /// amount. Codes from 1 to 15 are the ordinary items, 501 to 510 are the additional
        /// sections, and 551 to 559 are the adjustment items. The Tipo values must stay unique for
        /// lookups by type.
        /// </summary>
        void CaricaLUniemensgenerazioneTAG()
        {
            //1 - MAL - Malattia
            LUniemensgenerazioneTAG = new ObservableCollection<UniemensgenerazioneTAG>();
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 1, Descrizione = "MalADebito", Causale = "CausaleVersMal", Importo = "ImportoVersMal" });
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 2, Descrizione = "MalACredAltre", Causale = "CausaleRecMal", Importo = "ImportoRecMal" });
            //2 - MAT - Maternità
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 3, Descrizione = "MatADebito", Causale = "CausaleVersMat", Importo = "ImportoVersMat" });
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 4, Descrizione = "MatACredAltre", Causale = "CausaleRecMat", Importo = "ImportoRecMat" });
            //3 - ANF - Assegni
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 5, Descrizione = "ANFADebito", Causale = "CausaleRestituzANF", Importo = "ImportoRestituzANF" });
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 6, Descrizione = "ANFACredAltre", Causale = "CausaleRecANF", Importo = "ImportoRecANF" });

            //4 - CIG ordinaria
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 7, Descrizione = "CIGOrdADebito", Causale = "CausaleContrAddCIGO", Importo = "ImportoContrAddCIGO" });

            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 8, Descrizione = "CIGOACredAltre", Causale = "CausaleCongCIGO", Importo = "ImportoCongCIGO" });

            //6 - Cig Straordinaria

            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 9, Descrizione = "CIGStraordADebito", Causale = "CausaleContrAddCIGS", Importo = "ImportoContrAddCIGS" });
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 10, Descrizione = "CIGSACredAltre", Causale = "CausaleCongCIGS", Importo = "ImportoCongCIGS" });

            //7 - Fondi Pensione
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 11, Descrizione = "FondiDiversi", Causale = "CausaleTrattPens", Importo = "ImportoTrattPens" });

            //8 - Altre a credito
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 12, Descrizione = "AltreACredito", Causale = "CausaleACredito", Importo = "ImportoACredito" });

            //9 - Misure compensative di riduzione del cuneo fiscale a debito
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 13, Descrizione = "MisCompADebito", Causale = "CausaleMCADeb", Importo = "ImportoMCADeb" });

            //10 - Misure compensative di riduzione del cuneo fiscale a credito
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 14, Descrizione = "MisCompACredito", Causale = "CausaleMCACred", Importo = "ImportoMCACred" });

            //11 - Altre a debito
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 15, Descrizione = "AltreADebito", Causale = "CausaleADebito", Importo = "ImportoADebito" });

            //50 Info Statistiche
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 501, Descrizione = "InfoStat", Causale = "InfoStatTipo", Importo = "InfoStatNum" });

            //51 Adesioni Fondo Pensione
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 502, Descrizione = "Adesione", Causale = "CodFondo", Importo = "NumDip" });

            //52 Contributo Assistenza Contrattuale
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 503, Descrizione = "ContribAssistContrattuale", Causale = "CodAssociazione", Importo = "ImportoContributo" });

            //53 e 54 Accantonamento e Recupero TFR presso INPS
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 504, Descrizione = "VersTFR", Causale = "CausaleVersTFR", Importo = "ImportoVersTFR" });
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 505, Descrizione = "RecuperoTFR", Causale = "CausaleRecTFR", Importo = "ImportoRecTFR" });

            //55 e 56 Accantonamento e Recupero Fondi Pensione Bancari
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 506, Descrizione = "VersPensBancari", Causale = "CausaleVersPens", Importo = "ImportoVersPens" });
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 507, Descrizione = "RecuperoPensBancari", Causale = "CausaleRecPens", Importo = "ImportoRecPens" });

            //57 Recupero Prestazioni dai Fondi di Solidarietà
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 508, Descrizione = "RecuperoPrestFondiSol", Causale = "CausaleRecPrest", Importo = "ImportoRecPrest" });
            //Totali a Credito/ Debito
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 509, Descrizione = "AltrePartiteACredito", Causale = "CausaleACredito", Importo = "SommaACredito" });
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 510, Descrizione = "AltrePartiteADebito", Causale = "CausaleADebito", Importo = "SommaADebito" });
            //551 - CIG ordinaria
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 551, Descrizione = "CongCIGOADebito", Causale = "CongCIGOCausAdd", Importo = "CongCIGOImpAdd" });

            //552 - CIG ordinaria Altre
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 552, Descrizione = "CongCIGOAltre", Causale = "CongCIGOAltCaus", Importo = "CongCIGOAltImp" });

            //553 - CIG Straordinaria
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 553, Descrizione = "CongCIGSADebito", Causale = "CongCIGSCausAdd", Importo = "CongCIGSImpAdd" });

            //554 - CIG Straordinaria Altre
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 554, Descrizione = "CongCIGSAltre", Causale = "CongCIGSAltCaus", Importo = "CongCIGSAltImp" });

            //555 - CIG Deroga
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 555, Descrizione = "CongCIGDADebito", Causale = "CongCIGDCausAdd", Importo = "CongCIGDImpAdd" });

            //556 - Solidarietà Altre
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 556, Descrizione = "CongSOLAltre", Causale = "CongSOLAltCaus", Importo = "CongSOLAltImp" });

            //557 - Prestazioni Fondi di Solidarietà - Debito
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 557, Descrizione = "CongFSolADebito", Causale = "CongFSolCausaleADebito", Importo = "CongFSolImportoADebito" });

            //558 - Prestazioni Fondi di Solidarietà - Credito
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 558, Descrizione = "CongFSolACredito", Causale = "CongFSolCausaleACredito", Importo = "CongFSolImportoACredito" });


            //559  CIG Deroga Altre CREDITO
            LUniemensgenerazioneTAG.Add(new UniemensgenerazioneTAG() { Tipo = 559, Descrizione = "CongCIGDACredito", Causale = "CongCIGDAltCaus", Importo = "CongCIGDAltImp" });

        }

        /// <summary>
        /// This is the path of the file the worker writes. FineFile checks it and then moves it or
        /// hands it to the checking module.
        /// </summary>
        public string NomeFileUniemens { get; set; }
        public int SpaziFileUniemens { get; set; }


        public string TipoDenunciaUniemens { get; set; }


        private void CreaFileUniemens()
        {
            swfinito = false;
            BackgroundWorker bw = new BackgroundWorker();
            
            // The Cig flag picks which worker body fills the file; each run attaches exactly one
            // of the two thread methods, so a generation never mixes both paths.
            if (!UniemensGenerazioneCorrente.swUniemensCig)
                bw.DoWork += CreaFileUniemensThread;
            else   //Ho creato un flag per far fare la strada di no ritorno sul lancio dell'Uniemens 41
                bw.DoWork += CreaFileUniemensThread41;
            bw.RunWorkerAsync();
            bw.RunWorkerCompleted += FineFile;
        }

        /// <summary>
        /// This entry point runs without the user picking anything. It forces a single-company run
        /// with the file check on, so FineFile skips the save dialog and goes to the checking
        /// module.
        /// </summary>
        public void CreaFileUniemensEsterno(int idazienda, int mese, int anno)
        {
            // If no company matches idazienda, AziendaCorrente is null and the accesses below
            // throw.
            AziendaCorrente = provider.GetAziende().FirstOrDefault(x => x.Id == idazienda);
            MeseCorrente = mese;
            AnnoCorrente = anno;

            UniemensGenerazioneCorrente = new Uniemensgenerazione();
            UniemensGenerazioneCorrente.swSingolaAzienda = true;
            UniemensGenerazioneCorrente.swControlloFile = true;
            swcontrollouniemensdiprova = true;
            UniemensCorrezioneCorrente = null;
            //ho inserito automaticamente la sede di presentazione
            if (AziendaCorrente.AziendeEnti != null)
            {
                // Same derivation as in GeneraUniemens: first two plus last two characters of the
                // first entity's matricola, for example "1234567890" gives "1290".
                Aziendeenti ee = AziendaCorrente.AziendeEnti.FirstOrDefault();
                if (ee != null)
                    UniemensGenerazioneCorrente.SedePresentazione = ee.Matricola.Substring(0, 2) + ee.Matricola.Substring(ee.Matricola.Length - 2, 2);
            }

            if (LUniemensgenerazioneTAG == null)
                CaricaLUniemensgenerazioneTAG();

            // No generation page is shown here; the file is built straight away in the background.
            CreaFileUniemens();
        }



        /// <summary>
        /// Runs when the background worker finishes. Without the check flag it shows errors, prints
        /// the excluded companies, and saves the file. With the flag it passes the file to the
        /// checking module and then prints the same list.
        /// </summary>
        private void FineFile(object sender, RunWorkerCompletedEventArgs e)
        {

            // The flag is set before any other check so the end of generation is recorded even
            // when no file was produced or the method returns early to show errors.
            swfinito = true;//Forzo il controllo sul risultato del file uniemens
            if (File.Exists(NomeFileUniemens))
            {
                //Se lancio il programma dall'esterno non faccio visualizzare gli errori
                if (!UniemensGenerazioneCorrente.swControlloFile)
                {
                    // If the error viewer returns true the flow stops here, so no excluded-company
                    // list is printed and the file is not moved.
                    if (ListaUniemensErrori.Count() > 0)
                        if (VediErroriFileUniemens())
                            return;
                    //VA BENE ED ALLORA QUI DEVO POPOLARE 
                    if (UniemensGenerazioneCorrente.swElencoAziende == true)
                    {
                        // Companies are taken in RagionprineVane order so the printed list comes
                        // out alphabetical. A company with several entity rows can appear once per
                        // excluded row.
                        foreach (Aziende aa in laziende.OrderBy(z => z.RagionprineVane))
                        {

                            foreach (Aziendeenti ae in aa.AziendeEnti)
                            {
                                // A null exclusion flag counts as not excluded. Only excluded rows
                                // are listed, each tagged "-ESCLUSA" with an empty matricola when
                                // none is set.
                                if (ae.swEsclusioneInvio.GetValueOrDefault())
                                    ListaUniemensAziendeFile.Add(new UniemensAziendeFile() { RagionprineVaneAzienda = aa.RagionprineVane + "-ESCLUSA", Matricola = String.IsNullOrEmpty(ae.Matricola) ? string.Empty : ae.Matricola });
                            }
                        }
                        // The report dialog opens only when at least one row was collected, so an
                        // empty list prints nothing.
                        if (ListaUniemensAziendeFile.Count() > 0)
                        {
                            List<ParametriReport> parametri = new List<ParametriReport>();
                            ParametriReport temp = new ParametriReport();
                            temp.Nome = "Intestazione";
                            temp.Valore = "Lista aziende file uniemens  Mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
                            parametri.Add(temp);
                            ElsatixRepo dr = new ElsatixRepo("Uniemens", ListaUniemensAziendeFile, "UniemensStampaAziendeFile.rdlc", parametri);
                            dr.ShowDialog();

                       }
                    }
        
                    try
                    {
                        // The chosen folder and the fixed name uniemens.xml together form the
                        // destination. An existing file there is deleted first, because File.Move
                        // does not overwrite. Any failure in choosing, deleting or moving is shown
                        // as a message and leaves the generated file where it was.
                        string n = Varie.SceltaDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop));
                        string nomefile = n + @"\uniemens.xml";
                        if (File.Exists(nomefile))
                            File.Delete(nomefile);
                        File.Move(NomeFileUniemens, nomefile);

                        MessageBox.Show("Fine generazione file", InfoGlobali.TitoloMessaggio);
                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message);
                    }
                }

            }
            //Lancio il programma dall'esterno
            if (UniemensGenerazioneCorrente.swControlloFile)
            {
                // When the check flag is set, the file at NomeFileUniemens is handed to the
                // checking module in place and is never moved to a chosen folder. The check runs
                // even if the file does not exist.
                ControlliTelematiciVVM controlli = new ControlliTelematiciVVM(StudioCorrente.IdStudio);
                // The company code is passed only for single-company runs, and null means every
                // company. "NOCOLLAB" is sent only when collaborators are excluded. The last
                // argument carries the trial-check flag, which only the external entry point sets.
                controlli.AvviaControlloUniemensEsterno(NomeFileUniemens, UniemensGenerazioneCorrente.swSingolaAzienda ? (int?)AziendaCorrente.Codice : null,
                    annocorrente, mesecorrente, UniemensGenerazioneCorrente.swEscludiCollaboratori ? "NOCOLLAB" : null, swcontrollouniemensdiprova);
                // This builds the same excluded-company list as the save path, here printed after
                // the check has been started.
                if (UniemensGenerazioneCorrente.swElencoAziende == true)
                {
                    foreach (Aziende aa in laziende.OrderBy(z => z.RagionprineVane))
                    {

                        foreach (Aziendeenti ae in aa.AziendeEnti)
                        {
                            if (ae.swEsclusioneInvio.GetValueOrDefault())
                                ListaUniemensAziendeFile.Add(new UniemensAziendeFile() { RagionprineVaneAzienda = aa.RagionprineVane + "-ESCLUSA", Matricola = String.IsNullOrEmpty(ae.Matricola) ? string.Empty : ae.Matricola });
                        }
                    }
                    if (ListaUniemensAziendeFile.Count() > 0)
                    {
                        List<ParametriReport> parametri = new List<ParametriReport>();
                        ParametriReport temp = new ParametriReport();
                        temp.Nome = "Intestazione";
                        temp.Valore = "Lista aziende file uniemens  Mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
                        parametri.Add(temp);
                        ElsatixRepo dr = new ElsatixRepo("Uniemens", ListaUniemensAziendeFile, "UniemensStampaAziendeFile.rdlc", parametri);
                        dr.ShowDialog();

                    }

                }
            }

        }


    }
}
