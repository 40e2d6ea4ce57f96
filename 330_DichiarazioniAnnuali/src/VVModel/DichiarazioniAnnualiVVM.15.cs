/*
 * Writes the yearly CU telematic file as fixed-width records. It writes one A header for the
 * supplier, then, for each chosen company, a B frontispiece, an optional C record, and the D and H
 * sections written by FileTelematicoCULD2016 and FileTelematicoCULA2016. The closing is written by
 * ChiudiFileTelematicoCU. Passing either InfoCud list turns the file into a rectification whose
 * kind comes from TipoRettificaCU.Codice; with both lists null an ordinary file is produced. The
 * stream and the tot counters are instance fields and are set up here before any record is
 * written.
 */
using Controlli;
using GestioneAnagrafica.BusinessObject;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using Libreria;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        public void CreaFileCU2016(ObservableCollection<Model.InfoCud> idld, ObservableCollection<Model.InfoCud> idla)
        {
            // Starts from every company in AziendeFile. A single AziendaFile narrows the list to
            // that company. A saved selection, when present, replaces the list entirely with its
            // ids looked up in AziendeFile, and ids that are not found are dropped without notice.
            ObservableCollection<GestioneAnagrafica.Model.Aziende> Elenco = new ObservableCollection<GestioneAnagrafica.Model.Aziende>(AziendeFile);

            if (AziendaFile != null)
                Elenco = new ObservableCollection<GestioneAnagrafica.Model.Aziende>(Elenco.Where(x => x.Id == AziendaFile.Id));
            if (SelezioneAnagraficaFile != null)
            {
                Elenco = new ObservableCollection<GestioneAnagrafica.Model.Aziende>();
                foreach (var idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    var aziendadaaggiungere = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                    if (aziendadaaggiungere != null)
                        Elenco.Add(aziendadaaggiungere);
                }
            }

            string nomefile;
            // Takes the two-digit year after the income year: for AnnoRedditi 2015, Substring(2)
            // gives "15", plus one gives 16, so the name is "CUR16".
            nomefile = "CUR" + (int.Parse(AnnoRedditi.ToString().Substring(2)) + 1).ToString();
            string applicazione = null;
            // applicazione stays null for an ordinary file. Any rectification list makes it
            // INTEGRAZIONE unless the code is A or S, and the code is read only in that case.
            if (idla != null || idld != null)
            {
                applicazione = "INTEGRAZIONE";
                if (TipoRettificaCU.Codice == "A")
                    applicazione = "ANNULLAMENTO";
                if (TipoRettificaCU.Codice == "S")
                    applicazione = "SOSTITUZIONE";
            }
            this.nomefile = Entratel.NomeFileTelematici(nomefile, AziendaFile?.Codice, AnnoRedditi + 1, null, null, applicazione);

            file770 = new StreamWriter(this.nomefile);
            // The counters are zeroed before any record is written, so each generated file starts
            // from zero.
            totb = 0;
            totd = 0;
            tote = 0;
            totf = 0;
            totg = 0;
            toth = 0;
            toti = 0;
            totj = 0;
            totc = 0;

            StringBuilder riga = new StringBuilder("A" + filler(14) +"CUR16");
            // The supplier type and fiscal code come from StudioFornitore when it is set,
            // otherwise from the current studio.
            if (StudioFornitore != null)
            {
                riga.Append(StudioFornitore.TipoFornitore);
                riga.Append(StudioFornitore.CodiceFiscale.PadRight(16));
            }
            else
            {
                riga.Append(StudioCorrente.TipoFornitore);
                riga.Append(StudioCorrente.CodiceFiscale.PadRight(16));
            }
            riga.Append(filler(483));
            riga.Append("00000000");

            
            scrivirecord(file770, riga);

            foreach (var item in Elenco.OrderBy(x => x.RagionprineVane))
            {
                StringaStampa = "Creazione record di testata del volume";
                var info = provider.GetFrontespizioCU(item.Id, AnnoRedditi);
                // Companies with no LA and no LD forms are skipped and get no records at all.
                if (info.NumeroLA.IsNullOrZero() && info.NumeroLD.IsNullOrZero())
                    continue;
                StringBuilder messaggio = new StringBuilder();
                // A company that fails CanCreateFile is reported in a message box and skipped,
                // while the remaining companies are still written.
                if (!provider.CanCreateFile(item.Id, out messaggio))
                {
                    MessageBox.Show(messaggio.ToString());
                    continue;
                }

                Model.AziendaStampa datiazienda = provider.GetDatiAnagraficiAzienda(item.Id, annoredditi);

                StringaStampa = "Creazione record tipo B " + item.RagionprineVane;
                // Replacing a null fiscal code with an empty string keeps PadRight from failing
                // and yields 16 blanks.
                if (item.CodiceFiscale == null)
                    item.CodiceFiscale = string.Empty;
                riga = new StringBuilder("B" + item.CodiceFiscale.PadRight(16));
                riga.Append("00000001");
                riga.Append(filler(48));
                riga.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                riga.Append(" ");
                // Writes two flag characters, annulment then substitution: code A gives "10", code
                // S gives "01", and an ordinary file gives "00".
                if (idla != null || idld != null)
                {
                    riga.Append(TipoRettificaCU.Codice == "A" ? "1" : "0");
                    riga.Append(TipoRettificaCU.Codice == "S" ? "1" : "0");
                }
                else
                    riga.Append("00");
                riga.Append(provider.DatiAnagraficiAziendaCU(item.Id, AnnoRedditi));
                riga.Append("00000000");
                int quante;
                // When lists are passed, the declared count is the number of rectified items; for
                // example, three LD items and no LA list give 00000003. Otherwise the count is the
                // LD plus LA totals from the frontispiece.
                if (idld != null || idla != null)
                    quante = (idld != null ? idld.Count : 0) + (idla != null ? idla.Count : 0);
                else
                    quante = info.NumeroLD.ToInt() + info.NumeroLA.ToInt();
                riga.Append(quante.ToString("00000000"));
                // The C flag is forced to 0 for rectifications other than code R, which matches
                // the condition under which the C record is written below.
                if ((idld != null || idla != null) && TipoRettificaCU.Codice != "R")
                    riga.Append("0");
                else
                    riga.Append(info.swCT.GetValueOrDefault() ? "1" : "0");
                riga.Append("1");
                riga.Append(info.CodiceFiscaleIntermediario.PadRight(16));
                if (info.ImpegnoATrasmettere != null)
                    riga.Append(info.ImpegnoATrasmettere.Value.ToString("0"));
                else
                    riga.Append("0");
                if (info.DataImpegno != null)
                    riga.Append(info.DataImpegno.Value.ToString("ddMMyyyy"));
                else
                    riga.Append("00000000");
                riga.Append(info.swFirmaIntermediario.GetValueOrDefault() ? "1" : "0");
                scrivirecord(file770, riga);

                // Because && binds tighter than ||, the C record is written when swCT is set and
                // the file is either ordinary or a code R rectification.
                if (info.swCT.GetValueOrDefault() && (idld == null && idla == null || TipoRettificaCU.Codice=="R"))
                {
                    StringaStampa = "Creazione record di tipo C del volume " + item.RagionprineVane;
                    FileTelematicoCT(info, file770);
                }
                if (info.NumeroLD != null && info.NumeroLD > 0)
                {
                    StringaStampa = "Creazione record di tipo D del volume " + item.RagionprineVane;
                    // cfpercipiente is cleared before each section is written.
                    cfpercipiente = string.Empty;
                    FileTelematicoCULD2016(item, file770, info.DataFirmaSostituto, idld);
                }
                
                if (info.NumeroLA != null && info.NumeroLA > 0)
                {
                    StringaStampa = "Creazione record di tipo H del volume " + item.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoCULA2016(item, file770, info.DataFirmaSostituto, idla);
                }
                // Flushes after each company so bridator records reach the file before the next one
                // starts.
                file770.Flush();

            }
            // The closing is written once, after all companies, and only then is the stream
            // flushed and closed.
            ChiudiFileTelematicoCU(file770);
            file770.Flush();
            file770.Close();
        }

    }
}
