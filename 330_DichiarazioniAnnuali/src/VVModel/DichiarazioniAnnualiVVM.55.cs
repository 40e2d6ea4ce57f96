/*
 * Builds one PDF of the 770 return for the year in AnnoModello, for either the single
 * AziendaStampa or every company in ListaAziende. The target goes under the server's shared
 * StampeExport folder: it is written there directly when swSenzaVisualizzazione is true, and
 * otherwise chosen through Varie.SalvaFile. For each company, each enabled section (frontispiece,
 * ST, SV, SX, SY) is loaded from provider for AnnoRedditi and added to the shared Pdf770 by the
 * matching stampa method. StringaStampa is set before each step as a progress text. At the end the
 * collected parts are merged and the file may be opened.
 */
using System;
using System.Linq;
using DichiarazioniAnnuali.DataAccess;
using System.Collections.ObjectModel;
using GestioneAnagrafica.Model;
using Libreria.GestioneTabelle;
using DichiarazioniAnnuali.Model;
using System.Windows;
using System.IO;
using Libreria;
using LibreriaPDF;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        #region Stampa 770
        private void Stampa7702016()
        {
            ObservableCollection<Aziende> listaaziende = null;
            // "C" sorts by Codice and any other value sorts by RagionprineVane.
            if (OrdineStampaAziende.Codice == "C") listaaziende = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.Codice));
            else listaaziende = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.RagionprineVane));
            if (AziendaStampa != null)
            {
                // A chosen company replaces the sorted list with the ListaAziende entries whose Id
                // matches, so the ordering above does not apply to them.
                listaaziende = new ObservableCollection<Aziende>(ListaAziende.Where(x => x.Id == AziendaStampa.Id));
            }
            else
            {
                listaaziende = new ObservableCollection<Aziende>(listaaziende);
            }
            // The root is a UNC path of the form \\server\share\StampeExport, built from
            // InfoGlobali.
            String percorso = "\\\\"
                       + InfoGlobali.NomeServer
                       + "\\"
                       + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport";
            // A single-company export goes into bridator own subfolder, e.g. code 7 gives "Azienda
            // 0007", with a year folder below it.
            if (AziendaStampa != null)
                percorso = percorso + "\\Azienda " + AziendaStampa.Codice.ToString("0000");
            // The year is always appended with four digits, e.g. 2016 gives
            // "...\StampeExport\2016" or "...\Azienda 0007\2016".
            percorso = percorso + "\\" + AnnoModello.ToString("0000");
            if (swSenzaVisualizzazione == true)
            {
                // The folder is created only when writing directly; in the other case the path is
                // passed to Varie.SalvaFile.
                if (!Directory.Exists(percorso)) Directory.CreateDirectory(percorso);
            }
            // The base name is "770" followed by the year, e.g. "7702016".
            String nomefile = "770" + AnnoModello.ToString();
            if (swSenzaVisualizzazione == true) nomefile = percorso + "\\" + nomefile + ".PDF";
            else nomefile = Varie.SalvaFile(percorso, nomefile, "PDF");
            // A null name from Varie.SalvaFile ends the method before any file is touched.
            if (nomefile == null) return;
            // An existing file is deleted before the new merge is created. An IOException shows
            // the message and stops the whole print.
            if (File.Exists(nomefile))
            {
                try
                {
                    File.Delete(nomefile);
                }
                catch (IOException)
                {
                    MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }
            // Pdf770 is a field, so each stampa method adds its pages to this one MergePdf.
            Pdf770 = new MergePdf(nomefile);
            foreach (Aziende azienda in listaaziende)

            {
                if (swStampaFrontespizio == true)
                {
                    StringaStampa = "Frontespizio " + azienda.RagionprineVane + tipostampa;
                    StampaFrontespizio2016(Pdf770, azienda);
                }
                if (swStampaST == true)
                {
                    ObservableCollection<Quadrost> modst = new ObservableCollection<Quadrost>();
                    ObservableCollection<Quadrost2> modst2 = new ObservableCollection<Quadrost2>();
                    StringaStampa = azienda.RagionprineVane + " - Caricamento dati quadro ST...";
                    // ST needs both the Quadrost and Quadrost2 lists, and both are loaded by
                    // company Id and AnnoRedditi.
                    modst = provider.GetElencoST(azienda.Id, AnnoRedditi);
                    modst2 = provider.GetElencoST2(azienda.Id, AnnoRedditi);
                    if (((modst != null || modst.Count > 0) || (modst2 != null || modst2.Count > 0)))
                    {
                        // The distinct IdEstinto values of both lists are merged without
                        // duplicates, null included. For example, ST {null, 5} and ST2 {5, 9} give
                        // {null, 5, 9}.
                        ObservableCollection<int?> listaestinti = new ObservableCollection<int?>();
                        foreach (int? idlavoratore in modst.Select(x => x.IdEstinto).Distinct())
                            if (!listaestinti.Contains(idlavoratore)) listaestinti.Add(idlavoratore);
                        foreach (int? idlavoratore in modst2.Select(x => x.IdEstinto).Distinct())
                            if (!listaestinti.Contains(idlavoratore)) listaestinti.Add(idlavoratore);

                        // Ids are printed in ascending order, with null first. Each call receives
                        // only that id's rows from each list, and one of the two lists may be
                        // empty.
                        foreach (int? idestinto in listaestinti.OrderBy(x => x))
                        {
                            stampaST(Pdf770, azienda, new ObservableCollection<Quadrost>(modst.Where(x => x.IdEstinto == idestinto)),
                                new ObservableCollection<Quadrost2>(modst2.Where(x => x.IdEstinto == idestinto)), idestinto);
                        }
                    }
                }
                if (swStampaSV == true)
                {
                    ObservableCollection<Quadrosv> modsv = new ObservableCollection<Quadrosv>();
                    StringaStampa = azienda.RagionprineVane + " - Caricamento dati quadro SV...";
                    modsv = provider.GetElencoSV(azienda.Id, AnnoRedditi);
                    if (modsv != null || modsv.Count > 0)
                    {
                        // SV uses the same per-IdEstinto grouping as ST, but with a single list.
                        ObservableCollection<int?> listaestinti = new ObservableCollection<int?>();
                        foreach (int? idlavoratore in modsv.Select(x => x.IdEstinto).Distinct())
                            if (!listaestinti.Contains(idlavoratore)) listaestinti.Add(idlavoratore);

                        foreach (int? idestinto in listaestinti.OrderBy(x => x))
                        {
                            stampaSV(Pdf770, azienda, new ObservableCollection<Quadrosv>(modsv.Where(x => x.IdEstinto == idestinto)), idestinto);
                        }
                    }

                }
                if (swStampaSX == true)
                {
                    StringaStampa = azienda.RagionprineVane + " - Caricamento dati quadro SX...";
                    Testatasx testatasx = provider.GetQuadroSX(azienda.Id, AnnoRedditi);
                    // SX is printed only when a header exists, and bridator detail rows are loaded by
                    // the header's Id.
                    if (testatasx != null)
                    {
                        ObservableCollection<Dettagliosx> listadettagli = provider.GetRighiSX(testatasx.Id);
                        stampaSX(Pdf770, azienda, testatasx, listadettagli);
                    }
                }
                if (swStampaSY == true)
                {
                    Quadrosy quadrosy = new Quadrosy();
                    StringaStampa = azienda.RagionprineVane + " - Caricamento dati quadro SY...";
                    quadrosy = provider.GetQuadroSY(azienda.Id, AnnoRedditi);
                    // SY is printed only when a record comes back with a non-zero Id.
                    if ((quadrosy != null) && (quadrosy.Id != 0))
                    {
                        stampaSY(Pdf770, azienda, quadrosy);
                    }
                }
            }
            StringaStampa = "Preparazione file Pdf...";
            // MergeDocs runs only when at least one part was added, e.g. not when every section
            // switch is off.
            if (Pdf770.GetFileCount() != 0)
                Pdf770.MergeDocs();
            // The merged file is opened with Varie.ProcessStart unless swsenzavisualizzazione is
            // true.
            if (swsenzavisualizzazione != true)
            {
                StringaStampa = "Apertura file Pdf...";
                Varie.ProcessStart(nomefile);
            }
         

        }
        #endregion
    }
}
