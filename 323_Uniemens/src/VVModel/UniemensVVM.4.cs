using Uniemens.DataAccess;
using System;
using System.Linq;
using System.Data;
using System.Runtime.CompilerServices;
using System.ComponentModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Media;
using System.Windows.Controls;
using System.Windows.Markup;
using System.IO;
using System.Collections.ObjectModel;
using Libreria;
using Controlli;
using GestioneAnagrafica;
using ControlliTelematici;
using CalcoliMensili;
using Uniemens.Model;
using Main;
using System.Windows.Documents;
using SpecialClient;
using DocumentFormat.OpenXml;
using DocumentFormat.OpenXml.Spreadsheet;
using A = DocumentFormat.OpenXml.Drawing;
using DocumentFormat.OpenXml.Packaging;
using DocumentFormat.OpenXml.Wordprocessing;
using Reporting;
using Viewer = Reporting.Viewer;
using System.Windows.Threading;
using LibreriaPaghe;
using Paghe.ViewModel;

namespace Uniemens.VVModel
{
    public partial class UniemensVVM : ZENRELORModel
    {
        /// <summary>
        /// Background worker body that writes the whole declaration file. Every helper reopens the
        /// file in append mode, so the XML is only well formed if each opening write is matched by
        /// bridator closing write in the same order. SpaziFileUniemens is the nesting depth; each open
        /// adds one and each close takes one away.
        /// </summary>
        private void CreaFileUniemensThread(object sender, DoWorkEventArgs e)
        {
            if (StudioCorrente == null)
            {
                MessageBox.Show("Attenzione bisogna selezionare uno studio per poter generare il file", InfoGlobali.TitoloMessaggio);
                return;
            }
            ListaUniemensErrori = new ObservableCollection<UniemensErrori>();
            ListaUniemensAziendeFile = new ObservableCollection<UniemensAziendeFile>();
            bool swIntestaStudio = false;
            bool swIntestaEnte = false;
            SpaziFileUniemens = 0;
            // One output folder per terminal under the shared server folder, so workstations do
            // not overwrite each other's uniemens.xml.
            string nomeDirectoryLayout = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\Uniemens\" + InfoGlobali.NomeTerminale;
            NomeFileUniemens = nomeDirectoryLayout + @"\uniemens.xml";
            if (!System.IO.Directory.Exists(nomeDirectoryLayout))
                System.IO.Directory.CreateDirectory(nomeDirectoryLayout);
            // The file is deleted first because every later write appends; a leftover file would
            // get a second document appended to it.
            if (System.IO.File.Exists(NomeFileUniemens))
                System.IO.File.Delete(NomeFileUniemens);
            SpaziFileUniemens = 0;
            IEnumerable<Aziende> ListaAziende = provider.GetAziende().Where(z => z.IdStudio == StudioCorrente.IdStudio);
            // In single-company mode only AziendaCorrente is kept, and idazienda below narrows the
            // Uniemens query the same way.
            if (UniemensGenerazioneCorrente.swSingolaAzienda)
                ListaAziende = ListaAziende.Where(z => z.Id == AziendaCorrente.Id);
            ObservableCollection<Aziende> ListaAziende2 = new ObservableCollection<Aziende>();
            // Only companies with at least one linked entity go on; companies with none are never
            // written.
            foreach (var item in ListaAziende)
            {
                if (item.AziendeEnti.Count() > 0)
                    if (item.AziendeEnti.Select(z => z.swEsclusioneInvio != true).Count() > 0)
                    {
                        ListaAziende2.Add(item);
                    }
            }
            AziendaCalcolata = "Inizio calcolo";
            int? idazienda = null;
            if (UniemensGenerazioneCorrente.swSingolaAzienda)
                idazienda = AziendaCorrente.Id;
            // The last argument is false here and true in CreaFileUniemensThread41, which selects
            // the rows each layout writes.
            var ListaUniemens = provider.GetUniemens((short)AnnoCorrente, (byte)MeseCorrente, idazienda, false);
            // Company-only mode writes PosContributiva with Composizione "FC" and no employee
            // bodies, followed by the company data block.
            if (UniemensGenerazioneCorrente.swSoloDenunciaAziendale)
            {
                // Keeps only companies that have an entity record carrying one of the listed
                // Causale codes in Ttag, or a collaborator with one of the listed CodCalamita
                // codes. The duplicate check on Codice stops a company with several matching
                // entities from being added twice.
                if (UniemensGenerazioneCorrente.swSoloSospensioneCodiv19)
                {
                    List<Aziende> los = ListaAziende2.ToList();
                    ListaAziende2 = new ObservableCollection<Aziende>();
                    foreach (var aziendaappoggio in los)
                    {
                        bool sw = false;
                        foreach (var aziendeentiappoggio in aziendaappoggio.AziendeEnti.Where(z => z.swEsclusioneInvio != true))
                        {
                             var uea = provider.GetUniemensAzienda(aziendeentiappoggio.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                            if (uea != null)
                                if (uea?.Ttag != null)
                                {
                                    if (uea.Ttag.FirstOrDefault(z => z.Causale == "N966" || z.Causale == "N967" || z.Causale == "N968" || z.Causale == "N969" || z.Causale == "N970" || z.Causale == "N971" || z.Causale == "N972" || z.Causale == "N973" || z.Causale == "N974" || z.Causale == "N975" || z.Causale == "N976" || z.Causale == "N977") != null)
                                    {
                                        if (ListaAziende2.FirstOrDefault(z => z.Codice == aziendaappoggio.Codice) == null)
                                            ListaAziende2.Add(aziendaappoggio);
                                        sw = true;
                                    }
                                }
                            // The collaborator check only runs while no Causale match has been
                            // found for this company.
                            if (!sw)
                            {
                                var ListaCollaboratori = provider.GetUniemensCollaboratori(aziendaappoggio.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                                if (ListaCollaboratori.Where(z=>z.CodCalamita == "24" || z.CodCalamita == "25" || z.CodCalamita == "26" || z.CodCalamita == "27" || z.CodCalamita == "28" || z.CodCalamita == "29" || z.CodCalamita == "30" || z.CodCalamita == "31" || z.CodCalamita == "32" || z.CodCalamita == "33" || z.CodCalamita == "34" || z.CodCalamita == "35" || z.CodCalamita == "36").Count() > 0)
                                    if (ListaAziende2.FirstOrDefault(z => z.Codice == aziendaappoggio.Codice) == null)
                                        ListaAziende2.Add(aziendaappoggio);
                            }
                        }
                    }
                }
                foreach (Aziende aziendaappoggio in ListaAziende2)
                {
                    AziendaCalcolata = aziendaappoggio.RagionprineVane;
                    TipoDenunciaUniemens = string.Empty;
                    swIntestaEnte = false;
                    foreach (Aziendeenti aeappoggio in aziendaappoggio.AziendeEnti.Where(z => z.swEsclusioneInvio != true))
                    {
                        bool sw = false;
                        // The loop only sends the entity header once, through sw. No employee body
                        // is written in this mode.
                        foreach (Uniemens.Model.Uniemens uappoggio in ListaUniemens.Where(z => z.IdAziendeEnti == aeappoggio.Id))
                        {
                            // Writes the file and company headers the first time anything is
                            // output, so companies and entities with no data leave no empty
                            // elements.
                            ControllaIntestaFile(aziendaappoggio, ref swIntestaStudio, ref swIntestaEnte);                           
                            if (!sw)
                            {
                                sw = true;
                                IntestaAziendaEnteUniemensDipendenti(aeappoggio,"FC");
                            }                                
                        }
                        if(sw)
                        {
                            Uniemensazienda ua = provider.GetUniemensAzienda(aeappoggio.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                            if (ua != null)
                                DatiAziendaliUniemens(ua,"<DenunciaAziendale>");
                        }
                        else
                        {
                            Uniemensazienda ua = provider.GetUniemensAzienda(aeappoggio.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                            if(ua != null)
                            {
                                ControllaIntestaFile(aziendaappoggio, ref swIntestaStudio, ref swIntestaEnte);
                                sw = true;
                                IntestaAziendaEnteUniemensDipendenti(aeappoggio, "FC");
                                DatiAziendaliUniemens(ua, "<DenunciaAziendale>");
                            }                                
                        }
                        // Closes the position only when one was opened, keeping the depth
                        // balanced.
                        if(sw)
                            ChiudiAziendaEnteUniemens();
                    }
                    if (!UniemensGenerazioneCorrente.swEscludiCollaboratori)
                    {
                        TipoDenunciaUniemens = string.Empty;
                        var ListaCollaboratori = provider.GetUniemensCollaboratori(aziendaappoggio.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                        // This output filter lists one code fewer than the selection filter above.
                        // A company chosen only through code "36" then writes no collaborators
                        // from this loop.
                        foreach (var cappoggio in ListaCollaboratori.Where(z => z.CodCalamita == "24" || z.CodCalamita == "25" || z.CodCalamita == "26" || z.CodCalamita == "27" || z.CodCalamita == "28" || z.CodCalamita == "29" || z.CodCalamita == "30" || z.CodCalamita == "31" || z.CodCalamita == "32" || z.CodCalamita == "33" || z.CodCalamita == "34" || z.CodCalamita == "35"))
                        {
                            ControllaIntestaFile(aziendaappoggio, ref swIntestaStudio, ref swIntestaEnte);
                            // TipoDenunciaUniemens doubles as the "section open" flag. The header
                            // sets it to the closing tag, so an empty value means
                            // ListaCollaboratori has not been written yet.
                            if (TipoDenunciaUniemens.Length == 0)
                            {
                                IntestaAziendaEnteUniemensCollaboratori(aziendaappoggio);
                            }
                            CorpoFileUniemensCollaboratori(cappoggio);
                        }
                        // Closes ListaCollaboratori only if at least one collaborator was written.
                        if (TipoDenunciaUniemens.Length > 0)
                            ChiudiAziendaEnteUniemens();
                    }
                    // swIntestaEnte here means the Azienda element was opened, through
                    // ControllaIntestaFile's ref parameter.
                    if (swIntestaEnte)
                        ChiudiAziendaUniemens();
                }
                // The root element is closed only if the header was written. With no data at all
                // the file is never created, since it was deleted above.
                if (swIntestaStudio)
                    ChiudiFileUniemens();
            }
            else
            {
                foreach (Aziende aziendaappoggio in ListaAziende2)
                {
                    AziendaCalcolata = aziendaappoggio.RagionprineVane;
                    TipoDenunciaUniemens = string.Empty;
                    swIntestaEnte = false;
                    foreach (Aziendeenti aeappoggio in aziendaappoggio.AziendeEnti.Where(z => z.swEsclusioneInvio != true))
                    {
                        bool sw = false;
                        foreach (Uniemens.Model.Uniemens uappoggio in ListaUniemens.Where(z => z.IdAziendeEnti == aeappoggio.Id))
                        {
                            
                            ControllaIntestaFile(aziendaappoggio, ref swIntestaStudio, ref swIntestaEnte);
                            if (!sw)
                            {
                                sw = true;
                                // Full declaration: Composizione "CP", with one body per employee
                                // row after the single header.
                                IntestaAziendaEnteUniemensDipendenti(aeappoggio,"CP");
                            }
                            CorpoFileUniemensDipendenti(uappoggio);
                        }
                        if (sw)
                        {
                            Uniemensazienda ua = provider.GetUniemensAzienda(aeappoggio.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                            if (ua != null)
                                DatiAziendaliUniemens(ua, "<DenunciaAziendale>");
                        }
                        else
                        {
                            Uniemensazienda ua = provider.GetUniemensAzienda(aeappoggio.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                            if (ua != null)
                            {
                                ControllaIntestaFile(aziendaappoggio, ref swIntestaStudio, ref swIntestaEnte);
                                sw = true;
                                IntestaAziendaEnteUniemensDipendenti(aeappoggio, "CP");
                                DatiAziendaliUniemens(ua, "<DenunciaAziendale>");
                            }
                        }
                        if (sw)
                            ChiudiAziendaEnteUniemens();
                    }
                    if (!UniemensGenerazioneCorrente.swEscludiCollaboratori)
                    {
                        TipoDenunciaUniemens = string.Empty;
                        var ListaCollaboratori = provider.GetUniemensCollaboratori(aziendaappoggio.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                        foreach (var cappoggio in ListaCollaboratori)
                        {
                            ControllaIntestaFile(aziendaappoggio, ref swIntestaStudio, ref swIntestaEnte);
                            if (TipoDenunciaUniemens.Length == 0)
                            {
                                IntestaAziendaEnteUniemensCollaboratori(aziendaappoggio);
                            }
                            CorpoFileUniemensCollaboratori(cappoggio);
                        }
                        if (TipoDenunciaUniemens.Length > 0)
                            ChiudiAziendaEnteUniemens();
                    }
                    // Public-sector positions are written only for periods from the year and month
                    // in this condition onward.
                    if (AnnoCorrente > 2012 || (AnnoCorrente == 2012 && MeseCorrente >= 10))
                    {
                        // Only the first entity of the INPDAP type is used.
                        var AziendaPosizioniINPDAP = aziendaappoggio.AziendeEnti.FirstOrDefault(z => z.TipoEnte == (int)Enti.EnteAutomatico.INPDAP);
                        if (AziendaPosizioniINPDAP != null)
                            if (AziendaPosizioniINPDAP.swEsclusioneInvio != true)
                            {
                                var ListaPosizioniINPDAP = provider.GetUniemensINPDAP(AziendaPosizioniINPDAP.Id, (short)AnnoCorrente, (byte)MeseCorrente);
                                if (ListaPosizioniINPDAP.Count() > 0)
                                {
                                    TipoDenunciaUniemens = string.Empty;
                                    bool sw = false;
                                    foreach (var iappoggio in ListaPosizioniINPDAP)
                                    {
                                        ControllaIntestaFile(aziendaappoggio, ref swIntestaStudio, ref swIntestaEnte);
                                        if (TipoDenunciaUniemens.Length == 0)
                                        {
                                            IntestaAziendaEnteUniemensINPDAP(aziendaappoggio, AziendaPosizioniINPDAP);
                                        }
                                        if (!sw)
                                        {
                                            // PosPA is opened once, after ListaPosPA, and wraps
                                            // every position. It is closed below with the depth
                                            // decremented before the write, so both tags line up.
                                            using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
                                            {
                                                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<PosPA>");
                                                SpaziFileUniemens += 1;
                                            }
                                            sw = true;
                                        }
                                        CorpoFileUniemensINPDAP(aziendaappoggio, iappoggio);
                                    }
                                    if (sw)
                                    {
                                        using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
                                        {
                                            SpaziFileUniemens -= 1;
                                            sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "</PosPA>");
                                        }
                                    }
                                    // Closes ListaPosPA through the tag stored by
                                    // IntestaAziendaEnteUniemensINPDAP.
                                    if (TipoDenunciaUniemens.Length > 0)
                                        ChiudiAziendaEnteUniemens();
                                }
                            }
                    }
                    // Entertainment-worker positions open the Azienda element directly instead of
                    // through ControllaIntestaFile. If this is the first output in the file,
                    // DatiMittente and DenunceMensili have not been written.
                    foreach (Aziendeenti appoggioenti in aziendaappoggio.PosizioniEnpals)
                        if (appoggioenti.swEsclusioneInvio != true)
                        {
                            LUniemensEnpals = provider.GetDatiEnpals(appoggioenti.Id, AnnoCorrente, MeseCorrente);
                            if (LUniemensEnpals.Count > 0)
                            {
                                if (!swIntestaEnte)
                                {
                                    IntestaAziendaUniemens(aziendaappoggio);
                                    swIntestaEnte = true;
                                }
                                // One writer is shared with CorpoFileUniemensEnpals, so the body
                                // is written between the open and close tags in a single append.
                                using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
                                {
                                    sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<PosSportSpet>");
                                    SpaziFileUniemens += 1;
                                    CorpoFileUniemensEnpals(aziendaappoggio, appoggioenti.Matricola, LUniemensEnpals, sWriter);
                                    SpaziFileUniemens -= 1;
                                    sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "</PosSportSpet>");
                                }
                            }
                        }
                    if (swIntestaEnte)
                        ChiudiAziendaUniemens();
                }
                if (swIntestaStudio)
                    ChiudiFileUniemens();
            }
            AziendaCalcolata = string.Empty;
            // Runs on both paths except the early return when no studio is selected. That return
            // happens without raising the event.
            FineCreazioneFileEvent();
        }

        /// <summary>
        /// Employee-only variant: Composizione "41", with no company data, collaborators,
        /// public-sector or entertainment-worker sections.
        /// </summary>
        private void CreaFileUniemensThread41(object sender, DoWorkEventArgs e)
        {
            if (StudioCorrente == null)
            {
                MessageBox.Show("Attenzione bisogna selezionare uno studio per poter generare il file", InfoGlobali.TitoloMessaggio);
                return;
            }
            ListaUniemensErrori = new ObservableCollection<UniemensErrori>();
            ListaUniemensAziendeFile = new ObservableCollection<UniemensAziendeFile>();
            bool swIntestaStudio = false;
            bool swIntestaEnte = false;
            SpaziFileUniemens = 0;
            string nomeDirectoryLayout = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\Uniemens\" + InfoGlobali.NomeTerminale;
            NomeFileUniemens = nomeDirectoryLayout + @"\uniemens.xml";
            if (!System.IO.Directory.Exists(nomeDirectoryLayout))
                System.IO.Directory.CreateDirectory(nomeDirectoryLayout);
            if (System.IO.File.Exists(NomeFileUniemens))
                System.IO.File.Delete(NomeFileUniemens);
            SpaziFileUniemens = 0;
            IEnumerable<Aziende> ListaAziende = provider.GetAziende().Where(z => z.IdStudio == StudioCorrente.IdStudio);
            if (UniemensGenerazioneCorrente.swSingolaAzienda)
                ListaAziende = ListaAziende.Where(z => z.Id == AziendaCorrente.Id);
            ObservableCollection<Aziende> ListaAziende2 = new ObservableCollection<Aziende>();
            foreach (var item in ListaAziende)
            {
                if (item.AziendeEnti.Count() > 0)
                    if (item.AziendeEnti.Select(z => z.swEsclusioneInvio != true).Count() > 0)
                    {
                        ListaAziende2.Add(item);
                    }
            }
            AziendaCalcolata = "Inizio calcolo";
            int? idazienda = null;
            if (UniemensGenerazioneCorrente.swSingolaAzienda)
                idazienda = AziendaCorrente.Id;
            var ListaUniemens = provider.GetUniemens((short)AnnoCorrente, (byte)MeseCorrente, idazienda, true);
            foreach (Aziende aziendaappoggio in ListaAziende2)
            {
                AziendaCalcolata = aziendaappoggio.RagionprineVane;
                TipoDenunciaUniemens = string.Empty;
                swIntestaEnte = false;
                foreach (Aziendeenti aeappoggio in aziendaappoggio.AziendeEnti.Where(z => z.swEsclusioneInvio != true))
                {
                    bool sw = false;
                    foreach (Uniemens.Model.Uniemens uappoggio in ListaUniemens.Where(z => z.IdAziendeEnti == aeappoggio.Id))
                    {
                        ControllaIntestaFile(aziendaappoggio, ref swIntestaStudio, ref swIntestaEnte);
                        if (!sw)
                        {
                            sw = true;
                            IntestaAziendaEnteUniemensDipendenti(aeappoggio,"41");
                        }
                        CorpoFileUniemensDipendenti41(uappoggio);
                    }
                    if (sw)
                        ChiudiAziendaEnteUniemens();
                }
                if (swIntestaEnte)
                    ChiudiAziendaUniemens();
            }
            if (swIntestaStudio)
                ChiudiFileUniemens();
            AziendaCalcolata = string.Empty;
            FineCreazioneFileEvent();
        }
        /// <summary>
        /// Writes each header lazily, at most once. Both flags are passed by ref so the caller
        /// knows what has to be closed.
        /// </summary>
        private void ControllaIntestaFile(Aziende aziendaappoggio,ref bool swIntestaStudio,ref bool swIntestaAzienda)
        {
            if (!swIntestaStudio)
            {
                swIntestaStudio = true;
                IntestaFileUniemens();
            }
            if (!swIntestaAzienda)
            {
                swIntestaAzienda = true;
                IntestaAziendaUniemens(aziendaappoggio);                
            }
        }
        /// <summary>
        /// Depth goes 0→1 for the declaration, 1→2 inside DenunceMensili and 2→3 inside
        /// DatiMittente, then back to 2. The indent is 3*(depth-1), so DatiMittente children get 6
        /// spaces.
        /// </summary>
        private void IntestaFileUniemens()
        {
            using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
            {
                sWriter.WriteLine("<?xml version='1.0' encoding='utf-8'?>");
                SpaziFileUniemens += 1;
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<DenunceMensili>");
                SpaziFileUniemens += 1;
                // Tipo is written as the enum's ToString, so the enum member name ends up in the
                // file.
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<DatiMittente Tipo='"+StudioCorrente.TipoProfessionista.ToString()+"'>");
                SpaziFileUniemens += 1;
                ScriviCampoUniemens(sWriter, "CFPersonaMittente", StudioCorrente.CodiceFiscale);
                ScriviCampoUniemens(sWriter, "RagSocMittente", Libreria.Varie.ControlloDescrizioneXML(StudioCorrente.RagionprineVane.ToUpper()));
                ScriviCampoUniemens(sWriter, "CFMittente", StudioCorrente.CodiceFiscaleStudio);
                ScriviCampoUniemens(sWriter, "CFSoftwarehouse", "01234567890");
                ScriviCampoUniemens(sWriter, "SedeINPS", UniemensGenerazioneCorrente.SedePresentazione);
                SpaziFileUniemens -= 1;
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "</DatiMittente>");
            }
        }
        /// <summary>
        /// Depth drops from 2 to 1, so the root closing tag has no indent.
        /// </summary>
        private void ChiudiFileUniemens()
        {
            using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
            {
                SpaziFileUniemens-=1;
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "</DenunceMensili>");
            }
        }
        /// <summary>
        /// The depth is left one level higher; ChiudiAziendaUniemens must undo it.
        /// </summary>
        private void IntestaAziendaUniemens(Aziende aziendaappoggio)
        {
            using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
            {
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<Azienda>");
                SpaziFileUniemens += 1;
                ScriviCampoUniemens(sWriter, "AnnoMeseDenuncia", AnnoCorrente.ToString() + "-" + MeseCorrente.ToString("00"));
                ScriviCampoUniemens(sWriter, "CFAzienda", aziendaappoggio.CodiceFiscale);
                // The business name is capped at 50 characters. For example, a 63-character name
                // keeps bridator first 50 characters, upper-cased, before XML escaping.
                string ragsoc = aziendaappoggio.RagionprineVane.ToUpper();
                if(ragsoc.Length > 50)
                    ragsoc = aziendaappoggio.RagionprineVane.Substring(0, 50).ToUpper();
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<RagSocAzienda>" + Libreria.Varie.ControlloDescrizioneXML(ragsoc) + "</RagSocAzienda>");                
            }
        }
        private void ChiudiAziendaUniemens()
        {
            using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
            {
                SpaziFileUniemens -= 1;
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "</Azienda>");
            }
        }

        private void IntestaAziendaEnteUniemensDipendenti(Aziendeenti aziendaenteappoggio,string tipo)
        {
            using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
            {
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<PosContributiva Composizione=\""+ tipo + "\">");
                SpaziFileUniemens += 1;
                // PadRight then Substring keeps at most the first 10 characters. Shorter values
                // are padded only to be trimmed back, so "AB" stays "AB".
                ScriviCampoUniemens(sWriter, "Matricola", aziendaenteappoggio.Matricola.PadRight(10).Substring(0,10).Trim());
                // Stored so the shared ChiudiAziendaEnteUniemens writes the matching closing tag.
                TipoDenunciaUniemens = "</PosContributiva>";
            }
            // One entry per opened section, shown to the user as the list of what went into the
            // file.
            UniemensAziendeFileCorrente = new UniemensAziendeFile() { RagionprineVaneAzienda = AziendaCalcolata, Matricola = aziendaenteappoggio.Matricola.PadRight(10).Substring(0, 10).Trim() };
            ListaUniemensAziendeFile.Add(UniemensAziendeFileCorrente);
        }

        private void IntestaAziendaEnteUniemensCollaboratori(Aziende aziendaappoggio)
        {
            using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
            {
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<ListaCollaboratori>");
                SpaziFileUniemens += 1;
                ScriviCampoUniemens(sWriter, "CAP", aziendaappoggio.CAP);
                ScriviCampoUniemens(sWriter, "ISTAT", aziendaappoggio.ISTAT);
                TipoDenunciaUniemens = "</ListaCollaboratori>";
            }
            // Collaborator entries are told apart by the "-COLLABORATORI" suffix and carry no
            // Matricola.
            UniemensAziendeFileCorrente = new UniemensAziendeFile() { RagionprineVaneAzienda = AziendaCalcolata + "-COLLABORATORI" };
            ListaUniemensAziendeFile.Add(UniemensAziendeFileCorrente);
        }

        private void IntestaAziendaEnteUniemensINPDAP(Aziende aziendaappoggio, Aziendeenti aziendaenteappoggio)
        {
            using (StreamWriter sWriter = new StreamWriter(NomeFileUniemens, true))
            {
                sWriter.WriteLine(new String(' ', 3 * (SpaziFileUniemens - 1)) + "<ListaPosPA>");
                SpaziFileUniemens += 1;
                // The Matricola is padded to 5 characters for PRGAZIENDA and for the list entry.
                ScriviCampoUniemens(sWriter, "PRGAZIENDA", FunzioniStringhe.PadRight(aziendaenteappoggio.Matricola,5));
                // Only the first company officer, if any, is written as the signing
                // representative.
                if (aziendaappoggio.AziendeCarichprineVani != null && aziendaappoggio.AziendeCarichprineVani.FirstOrDefault() != null)
                    ScriviCampoUniemens(sWriter, "CFRappresentanteFirmatario", aziendaappoggio.AziendeCarichprineVani.FirstOrDefault().CodiceFiscale);
                if(!string.IsNullOrEmpty(aziendaappoggio.ISTAT))
                    ScriviCampoUniemens(sWriter, "ISTAT", aziendaappoggio.ISTAT);
                if (!string.IsNullOrEmpty(aziendaappoggio.FormaGiuridica))
                    ScriviCampoUniemens(sWriter, "FormaGiuridica", aziendaappoggio.FormaGiuridica.Replace(".", ""));
                TipoDenunciaUniemens = "</ListaPosPA>";
            }
            UniemensAziendeFileCorrente = new UniemensAziendeFile() { RagionprineVaneAzienda = AziendaCalcolata + "-INPDAP", Matricola = FunzioniStringhe.PadRight(aziendaenteappoggio.Matricola,5) };
            ListaUniemensAziendeFile.Add(UniemensAziendeFileCorrente);
        }
    }
}
