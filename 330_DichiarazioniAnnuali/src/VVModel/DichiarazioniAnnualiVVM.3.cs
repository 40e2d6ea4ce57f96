/*
 * Fills PDF templates with company, signer and recipient data, and writes a fixed-width text file
 * of typed records for each selected company. CreaFileCU2015 drives the file: it picks the
 * companies, writes one A header, then for each eligible company a B record, an optional C record
 * and the LD and LA record groups, and ends with a closing call before the writer is closed. The
 * file methods share instance state: the writer file770, the recorddati builder, cfpercipiente,
 * the StringaStampa status text, the tot counters, TipoRettificaCU and ProtocolloInvio. Each D or
 * H record must start with intestarigocu, because it replaces recorddati, before the infofloppy
 * calls add that record's fields and scrivirecord writes it. The PDF methods place text at column
 * and row positions on a cloned template and either add the page to a MergePdf or return its
 * stream.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaPDF;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        #region File delle certificazioni uniche
        /// <summary>
        /// Fills one cover page from the FRONTESPIZIOCU2015 template and appends it to the
        /// collection. The company tax code is passed through scrivalternato with width 16 at the
        /// top. The annulment and substitution boxes get an "X" only when their flags are true.
        /// </summary>
        void StampaFrontespizioCU(MergePdf collezionepdf, FrontespizioCU frontespizioCU, Aziende aziendadastampare)
        {
            ClonePdf stampa = new ClonePdf("FRONTESPIZIOCU2015");
            stampa.AggiuntiTesto(42, 10, scrivalternato(aziendadastampare.CodiceFiscale, 16));
            if (frontespizioCU.swAnnullamento.GetValueOrDefault())
                stampa.AggiuntiTesto(23, 13, "X");
            if (frontespizioCU.swSostituzione.GetValueOrDefault())
                stampa.AggiuntiTesto(46, 13, "X");
            // carica is assigned through the out parameter of GetAnagraficaCarica, and its Carica
            // value is printed as the role code in the signer block below.
            Libreria.Model.aziendecarichprinevani carica = null;
            Anagrafica anagraficacarica = provider.GetAnagraficaCarica(aziendadastampare.Id, out carica, annoredditi);
            AziendaStampa datianagraficiazienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, AnnoRedditi);
            stampa.AggiuntiTesto(16, 16, datianagraficiazienda.CodiceFiscale);
            // A natural person's surname and first name go in two columns; any other subject
            // prints its company name in the surname column, and the name column stays empty.
            if (Varie.PersonaFisica(datianagraficiazienda.TipoSoggetto))
            {
                stampa.AggiuntiTesto(16, 19, datianagraficiazienda.Cognome);
                stampa.AggiuntiTesto(45, 19, datianagraficiazienda.Nome);
            }
            else
                stampa.AggiuntiTesto(16, 19, datianagraficiazienda.RagionprineVane);
            stampa.AggiuntiTesto(16, 22, datianagraficiazienda.Telefono);
            stampa.AggiuntiTesto(34, 22, datianagraficiazienda.Email);
            // When no signer record is found, the whole signer block (tax code, role, surname,
            // name) is left blank.
            if (anagraficacarica != null)
            {
                stampa.AggiuntiTesto(16, 25, anagraficacarica.CodiceFiscale);
                stampa.AggiuntiTesto(44, 25, carica.Carica.ToString());
                stampa.AggiuntiTesto(16, 28, anagraficacarica.Cognome);
                stampa.AggiuntiTesto(46, 28, anagraficacarica.Nome);
            }
            stampa.AggiuntiTesto(20, 31, frontespizioCU.NumeroLD.ToString());
            stampa.AggiuntiTesto(32, 31, frontespizioCU.NumeroLA.ToString());
            stampa.AggiuntiTesto(40, 31, formattavalore(frontespizioCU.swCT));
            stampa.AggiuntiTesto(28, 34, frontespizioCU.CodiceFiscaleIntermediario);
            // The commitment code and commitment date are optional; when unset their positions
            // stay empty rather than showing a placeholder. The date is printed as day, month and
            // year separated by spaces.
            if(frontespizioCU.ImpegnoATrasmettere.HasValue)
                stampa.AggiuntiTesto(69, 36, frontespizioCU.ImpegnoATrasmettere.ToString());
            if (frontespizioCU.DataImpegno.HasValue)
                stampa.AggiuntiTesto(23, 38, frontespizioCU.DataImpegno.Value.ToString("dd MM yyyy"));
            collezionepdf.AggiungiPdf(stampa.StreamPdf());
        }
        /// <summary>
        /// Fills the CT2015 page with the company's contacts, the online-service flag, the Entratel
        /// offices and the intermediary, then appends it to the collection.
        /// </summary>
        void StampaCT2015(MergePdf collezionepdf, FrontespizioCU frontespizioCU, Aziende aziendadastampare)
        {
            ClonePdf stampa = new ClonePdf("CT2015");
            stampa.AggiuntiTesto(13, 14, scrivalternato(aziendadastampare.CodiceFiscale, 16));
            AziendaStampa datianagraficiazienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, AnnoRedditi);
            stampa.AggiuntiTesto(16, 17, datianagraficiazienda.Telefono);
            stampa.AggiuntiTesto(37, 17, datianagraficiazienda.Email);
            stampa.AggiuntiTesto(32, 23, formattavalore(frontespizioCU.swFiscoOnline));
            stampa.AggiuntiTesto(65, 23, frontespizioCU.SedeEntratelSostituto);
            stampa.AggiuntiTesto(37, 28, frontespizioCU.CodiceFiscaleIntermediario);
            stampa.AggiuntiTesto(65, 28, frontespizioCU.SedeEntratelIntermediario);
            string Cognome = string.Empty;
            string Nome = string.Empty;
            // The intermediary surname and name are looked up only when a tax code is present;
            // otherwise empty strings are printed in both positions.
            if (!string.IsNullOrEmpty(frontespizioCU.CodiceFiscaleIntermediario))
                provider.GetDatiIntermediario(frontespizioCU.CodiceFiscaleIntermediario, ref Cognome, ref Nome);
            stampa.AggiuntiTesto(16, 31, Cognome);
            stampa.AggiuntiTesto(36, 31, Nome);
            collezionepdf.AggiungiPdf(stampa.StreamPdf());
        }
        /// <summary>
        /// Returns a single recipient page as a stream instead of adding it to a MergePdf. The
        /// template name comes from the model year: for example annomod 2017 selects "ANACU2017".
        /// SpostamentoX is set before any text is placed.
        /// </summary>
        public MemoryStream AnagraficaCU(string tipostampa, int annomod, AziendaStampa anagraficiazienda, Ldtestata770 progressivo, PercipienteStampa anagraficipercipiente)
        {
            ClonePdf stampa = new ClonePdf("ANACU"+annomod.ToString());
            stampa.SpostamentoX = 4;
            stampa.AggiuntiTesto(45,2, tipostampa);
            stampa.AggiuntiTesto(60, 7, this.formattavalore(this.AnnoRedditi, 4));
            stampa.AggiuntiTesto(16, 13, anagraficiazienda.CodiceFiscale);
            if (!Varie.PersonaFisica(anagraficiazienda.TipoSoggetto))
                stampa.AggiuntiTesto(34, 13, anagraficiazienda.RagionprineVane);
            else
                stampa.AggiuntiTesto(34, 13, anagraficiazienda.Cognome);
            stampa.AggiuntiTesto(58, 13, anagraficiazienda.Nome);
            // The company town is cut to its first 20 characters, so a 25-character name prints
            // only its first 20.
            stampa.AggiuntiTesto(16, 15, anagraficiazienda.Comune.Length > 20 ? anagraficiazienda.Comune.Substring(0, 20) : anagraficiazienda.Comune);
            stampa.AggiuntiTesto(40, 15, anagraficiazienda.Provincia);
            stampa.AggiuntiTesto(44, 15, anagraficiazienda.Cap);
            stampa.AggiuntiTesto(51, 15, anagraficiazienda.Indirizzo);
            stampa.AggiuntiTesto(16, 17, anagraficiazienda.Telefono);
            stampa.AggiuntiTesto(34, 17, anagraficiazienda.Email);
            stampa.AggiuntiTesto(59, 17, anagraficiazienda.CodiceAttivita);
            // progressivo may be null, so each read of it below is guarded; when it is null those
            // positions stay empty.
            if (progressivo != null && progressivo.CodiceSede.HasValue)
                stampa.AggiuntiTesto(67, 17, progressivo.CodiceSede.Value.ToString());
            stampa.AggiuntiTesto(16, 19,anagraficipercipiente.CodiceFiscale);
            if (Varie.PersonaFisica(anagraficipercipiente.TipoSoggetto))
            {
                stampa.AggiuntiTesto(34, 19, anagraficipercipiente.Cognome);
                stampa.AggiuntiTesto(55, 19, anagraficipercipiente.Nome);
            }
            else
                stampa.AggiuntiTesto(34, 19, anagraficipercipiente.RagionprineVane);
            stampa.AggiuntiTesto(16, 22, anagraficipercipiente.Sesso);
            stampa.AggiuntiTesto(19, 22, anagraficipercipiente.DataNascita);
            if(anagraficipercipiente.ComuneNascita!=null)
                stampa.AggiuntiTesto(30, 22, anagraficipercipiente.ComuneNascita.Length > 20 ? anagraficipercipiente.ComuneNascita.Substring(0, 20) : anagraficipercipiente.ComuneNascita);
            stampa.AggiuntiTesto(46, 22, anagraficipercipiente.ProvinciaNascita);
            // A special category stored on the header takes precedence; the recipient's own
            // category is printed only when the header has none.
            if (progressivo != null && progressivo.CategorieParticolari != null)
                stampa.AggiuntiTesto(57, 22, progressivo.CategorieParticolari);
            else
                stampa.AggiuntiTesto(57, 22,anagraficipercipiente.CategorieParticolari);
            if (progressivo != null && progressivo.EventiEccezionali.HasValue)
                stampa.AggiuntiTesto(62, 22, progressivo.EventiEccezionali.ToString());
            if (progressivo != null && progressivo.swEsclusionePrecompilata.HasValue)
                stampa.AggiuntiTesto(67, 22, progressivo.swEsclusionePrecompilata.ToString());
            stampa.AggiuntiTesto(16, 25, anagraficipercipiente.ComuneAnnoPrecedente);
            stampa.AggiuntiTesto(16, 28, anagraficipercipiente.ComuneAnnoSuccessivo);
            // Models before 2018 print the previous-year and next-year province at column 57, and
            // later models at column 55. The ISTAT code stays at column 60 in both layouts.
            if (annomod < 2018)
            {
                stampa.AggiuntiTesto(57, 25, anagraficipercipiente.ProvAnnoPrecedente);
                stampa.AggiuntiTesto(60, 25, anagraficipercipiente.IstatAnnoPrecedente);
                stampa.AggiuntiTesto(57, 28, anagraficipercipiente.ProvAnnoSuccessivo);
                stampa.AggiuntiTesto(60, 28, anagraficipercipiente.IstatAnnoSuccessivo);
            }
            else
            {
                stampa.AggiuntiTesto(55, 25, anagraficipercipiente.ProvAnnoPrecedente);
                stampa.AggiuntiTesto(60, 25, anagraficipercipiente.IstatAnnoPrecedente);
                stampa.AggiuntiTesto(55, 28, anagraficipercipiente.ProvAnnoSuccessivo);
                stampa.AggiuntiTesto(60, 28, anagraficipercipiente.IstatAnnoSuccessivo);
            }
            // The print date and the withholding agent's signer name go on the bottom row.
            stampa.AggiuntiTesto(16, 40, DataStampa.ToString("dd MM yyyy"));
            stampa.AggiuntiTesto(30, 40, anagraficiazienda.Sostituto);
            return stampa.StreamPdf();
        }
        /// <summary>
        /// Writes the whole telematic file. When idld or idla is non-null the file is a correction:
        /// the lists give the record counts and filter which LD or LA headers are written.
        /// </summary>
        public void CreaFileCU2015(ObservableCollection<InfoCud> idld, ObservableCollection<InfoCud> idla)
        {
            // Company selection has a precedence. All AziendeFile is the default, AziendaFile
            // narrows it to one company, and a SelezioneAnagraficaFile replaces both.
            ObservableCollection<Aziende> aziendedastampare = new ObservableCollection<Aziende>(AziendeFile);
            if (AziendaFile != null)
                aziendedastampare = new ObservableCollection<Aziende>(aziendedastampare.Where(x => x.Id == AziendaFile.Id));
            // Selected ids with no matching company in AziendeFile are skipped without notice.
            if (SelezioneAnagraficaFile != null)
            {
                aziendedastampare = new ObservableCollection<Aziende>();
                foreach (int idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    Aziende aziendaCu = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                    if (aziendaCu != null)
                        aziendedastampare.Add(aziendaCu);
                }
            }
            // The model code uses the last two digits of the tax year plus one; for example
            // AnnoRedditi 2014 gives "14", then 15, then "CUR15".
            string codicemodello = "CUR" + (int.Parse(AnnoRedditi.ToString().Substring(2)) + 1).ToString();
            nomefile = Entratel.NomeFileTelematici(codicemodello, (int?)AziendaFile?.Codice, (AnnoRedditi + 1), null, null, null);
            // The writer is held in the file770 field and stays open across every company until it
            // is closed at the end of this method.
            file770 = new StreamWriter(nomefile);
            // The record totals are reset to zero each time a new file is started.
            totb = 0;
            totd = 0;
            tote = 0;
            totf = 0;
            totg = 0;
            toth = 0;
            toti = 0;
            totj = 0;
            totc = 0;
            // The A header carries the supplier's type and its tax code padded to 16.
            // StudioFornitore is used when set, otherwise StudioCorrente. Both the model code
            // "CUR15" and the trailing zero counter are fixed text.
            System.Text.StringBuilder testata = new System.Text.StringBuilder();
            testata.Append("A" + filler(14));
            testata.Append("CUR15");
            if (StudioFornitore != null)
            {
                testata.Append(StudioFornitore.TipoFornitore);
                testata.Append(StudioFornitore.CodiceFiscale.PadRight(16));
            }
            else
            {
                testata.Append(StudioCorrente.TipoFornitore);
                testata.Append(StudioCorrente.CodiceFiscale.PadRight(16));
            }
            testata.Append(filler(483));
            testata.Append("00000000");
            scrivirecord(file770, testata);
            // Companies are processed in order of company name. StringaStampa is updated before
            // each step so it names the record in progress.
            foreach(Aziende azienda in aziendedastampare.OrderBy(x=>x.RagionprineVane))
                {
                    StringaStampa = "Creazione record di testata del volume";
                    FrontespizioCU frontespizio = provider.GetFrontespizioCU(azienda.Id, AnnoRedditi);
                    // A company with both LA and LD counts null or zero gets no records at all.
                    if (!frontespizio.NumeroLA.IsNullOrZero() || !frontespizio.NumeroLD.IsNullOrZero())
                    {
                        System.Text.StringBuilder errori = new StringBuilder();
                        // When CanCreateFile fails, its error text is shown in a message box and
                        // the company is skipped, so the file holds no B record for it.
                        if (!provider.CanCreateFile(azienda.Id, out errori))
                        {
                            MessageBox.Show(errori.ToString());
                            continue;
                        }
                        AziendaStampa datiazienda = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);
                        StringaStampa = "Creazione record tipo B " + azienda.RagionprineVane;
                        // A null tax code is replaced with an empty string, so PadRight yields 16
                        // blanks instead of failing.
                        if (azienda.CodiceFiscale == null)
                            azienda.CodiceFiscale = string.Empty;
                        // The company tax code, a fixed module counter "00000001", 48 filler
                        // characters and the software tax code fill the first 89 characters. A
                        // blank follows them.
                        testata = new System.Text.StringBuilder("B" + azienda.CodiceFiscale.PadRight(16));
                        testata.Append("00000001");
                        testata.Append(filler(48));
                        testata.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                        testata.Append(" ");
                        // In correction mode the two flags mark annulment ("A") and substitution
                        // ("S"). Otherwise both are "0".
                        if (idla != null || idld != null)
                        {
                            testata.Append((TipoRettificaCU.Codice == "A") ? "1" : "0");
                            testata.Append((TipoRettificaCU.Codice == "S") ? "1" : "0");
                        }
                        else
                        {
                            testata.Append("00");
                        }
                        testata.Append(provider.DatiAnagraficiAziendaCU(azienda.Id, AnnoRedditi));
                        // The LD and LA counts are 8-digit numbers. In correction mode they are
                        // the list sizes, so three selected entries give "00000003"; otherwise
                        // they come from the cover data.
                        if (idld == null)
                            testata.Append(frontespizio.NumeroLD.ToInt().ToString("00000000"));
                        else
                            testata.Append(idld.Count.ToString("00000000"));
                        if (idla == null)
                            testata.Append(frontespizio.NumeroLA.ToInt().ToString("00000000"));
                        else
                            testata.Append(idla.Count.ToString("00000000"));
                        // The CT flag is forced to "0" in correction mode.
                        if (idld != null || idla != null)
                            testata.Append("0");
                        else
                            testata.Append((frontespizio.swCT.GetValueOrDefault()) ? "1" : "0");
                        testata.Append("1");
                        testata.Append(frontespizio.CodiceFiscaleIntermediario.PadRight(16));
                        if (frontespizio.ImpegnoATrasmettere.HasValue)
                            testata.Append(frontespizio.ImpegnoATrasmettere.Value.ToString("0"));
                        else
                            testata.Append("0");
                        if (frontespizio.DataImpegno.HasValue)
                            testata.Append(frontespizio.DataImpegno.Value.ToString("ddMMyyyy"));
                        else
                            testata.Append("00000000");
                        testata.Append(frontespizio.swFirmaIntermediario.GetValueOrDefault() ? "1" : "0");
                        scrivirecord(file770, testata);
                        // The C record is written only when the CT flag is set and the file is
                        // either an ordinary one or a correction with code "R".
                        if (frontespizio.swCT.GetValueOrDefault() && ((idld == null && idla == null) || TipoRettificaCU.Codice == "R"))
                        {
                            StringaStampa = "Creazione record di tipo C del volume " + azienda.RagionprineVane;
                            FileTelematicoCT(frontespizio, file770);
                        }
                        // cfpercipiente is cleared before each group, so the first record of the
                        // group does not carry the tax code left over from the previous company.
                        if (frontespizio.NumeroLD.HasValue && frontespizio.NumeroLD > 0)
                        {
                            StringaStampa = "Creazione record di tipo G del volume " + azienda.RagionprineVane;
                            cfpercipiente = string.Empty;
                            FileTelematicoCULD2015(azienda, file770, frontespizio.DataFirmaSostituto, idld);
                        }
                        // LA records follow the LD records. FileTelematicoCULA2015 numbers its
                        // recipients after the last LD progressive, so the two groups do not share
                        // numbers.
                        if (frontespizio.NumeroLA.HasValue && frontespizio.NumeroLA > 0)
                        {
                            StringaStampa = "Creazione record di tipo H del volume " + azienda.RagionprineVane;
                            cfpercipiente = string.Empty;
                            FileTelematicoCULA2015(azienda, file770, frontespizio.DataFirmaSostituto, idla);
                        }
                    }
                    // The writer is flushed after each company, including skipped ones.
                    file770.Flush();
                }
            // The closing records are written before the final flush and close.
            ChiudiFileTelematicoCU(file770);
            file770.Flush();
            file770.Close();
        }
        /// <summary>
        /// Writes one D record per LA header and, unless the correction is an annulment, one H
        /// record per detail line.
        /// </summary>
        void FileTelematicoCULA2015(Aziende azienda, StreamWriter file770, DateTime? datafirmasostituto, ObservableCollection<InfoCud> idla)
        {
            ObservableCollection<Latestata770> latestataaz;
            ObservableCollection<Ladettaglio770> ladettaglio;
            provider.GetDatiStampaLA(azienda, AnnoRedditi, out latestataaz, out ladettaglio);
            // LA progressives are offset by the last LD progressive: for example with ld 12 and
            // header progressive 3, progs is 15.
            int ld = provider.getUltimoLD(azienda.Id, annoredditi);
            foreach (Latestata770 item in latestataaz.OrderBy(x => x.Progressivo))
            {
                // With no list every header is written; with a list only headers whose Id appears
                // in it are written.
                if (idla == null || (idla != null && idla.FirstOrDefault(x => x.IdTestata == item.Id) != null))
                {
                    int progs = ld + item.Progressivo;
                    PercipienteStampa percipiente = provider.GetDatiAnagraficiPercipiente(item.IdAnagrafica, AnnoRedditi);
                    AziendaStampa datiazienda = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);
                    StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;
                    // In a correction whose code is not "R", the Entratel progressive of the
                    // matching list entry goes into the D record. This lookup always finds an
                    // entry, because the filter above already matched it.
                    if (idla != null && TipoRettificaCU.Codice != "R")
                    {
                        InfoCud idl = idla.FirstOrDefault(x => x.IdTestata == item.Id);
                        FileTelematicoCURigoD(azienda, percipiente, null, progs, datiazienda, progs, datafirmasostituto, idl.ProgressivoEntratel);
                    }
                    else
                    {
                        FileTelematicoCURigoD(azienda, percipiente, null, progs, datiazienda, progs, datafirmasostituto, null);
                    }
                    // H records are omitted only in a correction with code "A", so an annulment
                    // sends the D record alone.
                    if (idla == null || TipoRettificaCU.Codice != "A")
                    {
                        foreach (Ladettaglio770 ldettaglio in ladettaglio.Where(x => x.IdTestata == item.Id)
                            .OrderBy(x => x.Rigo))
                        {
                            StringaStampa = "Creazione record di tipo H del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;
                            // intestarigocu must run first because it replaces recorddati. The
                            // detail line's Rigo becomes the module number of the H record.
                            intestarigocu("H", azienda.CodiceFiscale, ldettaglio.Rigo, progs, null, null);
                            // The 23 fields of module 1 are added in order 1 to 23, each with its
                            // own format code. The AU field set is the same for every detail line.
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 1, "AN", ldettaglio.Causale);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 2, "DA", ldettaglio.Anno);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 3, "CB", ldettaglio.swAnticipazione);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 4, "VP", ldettaglio.AmmontareLordo);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 5, "VP", ldettaglio.SommeNonSoggette);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 6, "VP", ldettaglio.Codice);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 7, "VP", ldettaglio.AltreNonSoggette);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 8, "VP", ldettaglio.Imponibile);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 9, "VP", ldettaglio.RitenuteAcconto);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 10, "VP", ldettaglio.RitenuteImposta);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 11, "VP", ldettaglio.RitenuteSospese);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 12, "VP", ldettaglio.AddizionaleRegionaleAcconto);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 13, "VP", ldettaglio.AddizionaleRegionaleImposta);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 14, "VP", ldettaglio.AddizionaleRegionaleSospesa);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 15, "VP", ldettaglio.AddizionaleComunaleAcconto);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 16, "VP", ldettaglio.AddizionaleComunaleImposta);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 17, "VP", ldettaglio.AddizionaleComunaleSospesa);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 18, "VP", ldettaglio.ImponibileAnniPrecedenti);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 19, "VP", ldettaglio.RitenuteAnniPrecedenti);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 20, "VP", ldettaglio.ContributiSoggettoErogante);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 21, "VP", ldettaglio.ContributiPercipiente);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 22, "VP", ldettaglio.SpeseRimborsate);
                            infofloppy("AU", azienda.CodiceFiscale, progs, 1, 23, "VP", ldettaglio.RitenuteRimborsate);
                            // Each detail line becomes its own record, written as soon as its
                            // fields are complete.
                            scrivirecord(file770, recorddati);
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Writes the single C record for a company, holding its contacts and exactly one of the
        /// two transmission sections.
        /// </summary>
        void FileTelematicoCT(FrontespizioCU frontespizio, StreamWriter file770)
        {
            AziendaStampa datiazienda = provider.GetDatiAnagraficiAzienda(frontespizio.IdAzienda, AnnoRedditi);
            // The prefix is 1 + 16 + 8 + 64 = 89 characters, the same length as the prefix
            // intestarigocu builds.
            System.Text.StringBuilder testata = new System.Text.StringBuilder("C");
            testata.Append(datiazienda.CodiceFiscale.PadRight(16));
            testata.Append("00000001");
            testata.Append(filler(64));
            // recorddati is reset so that fields from an earlier D or H record are not carried
            // into this one.
            recorddati = new System.Text.StringBuilder();
            infofloppy("CT", datiazienda.CodiceFiscale, 1, 1, 1, "CF", datiazienda.CodiceFiscale);
            infofloppy("CT", datiazienda.CodiceFiscale, 1, 1, 2, "AN", datiazienda.Telefono);
            infofloppy("CT", datiazienda.CodiceFiscale, 1, 1, 3, "AN", datiazienda.Email);
            // Only one of the two transmission sections goes into the file. Section 2 is used when
            // the company sends directly (the online flag or bridator own Entratel office); otherwise
            // section 3 is used, with the intermediary.
            if (frontespizio.swFiscoOnline.GetValueOrDefault() || !string.IsNullOrEmpty(frontespizio.SedeEntratelSostituto))
            {
                infofloppy("CT", datiazienda.CodiceFiscale, 1, 2, 1, "CB", frontespizio.swFiscoOnline);
                infofloppy("CT", datiazienda.CodiceFiscale, 1, 2, 2, "AN", frontespizio.SedeEntratelSostituto);
            }
            else
            {
                infofloppy("CT", datiazienda.CodiceFiscale, 1, 3, 1, "AN", frontespizio.CodiceFiscaleIntermediario);
                infofloppy("CT", datiazienda.CodiceFiscale, 1, 3, 2, "AN", frontespizio.SedeEntratelIntermediario);
                string Cognome = string.Empty;
                string Nome = string.Empty;
                if (!string.IsNullOrEmpty(frontespizio.CodiceFiscaleIntermediario))
                    provider.GetDatiIntermediario(frontespizio.CodiceFiscaleIntermediario, ref Cognome, ref Nome);
                infofloppy("CT", datiazienda.CodiceFiscale, 1, 3, 3, "AN", Cognome);
                infofloppy("CT", datiazienda.CodiceFiscale, 1, 3, 4, "AN", Nome);
                // Section 3 always sets bridator last check box to true.
                infofloppy("CT", datiazienda.CodiceFiscale, 1, 3, 5, "CB", true);
            }
            // The prefix is inserted at position 0 after all fields are added, so the written
            // record starts with it.
            recorddati.Insert(0, testata);
            scrivirecord(file770, recorddati);
        }
        /// <summary>
        /// Starts a fresh recorddati for one per-recipient record and writes bridator fixed prefix; the
        /// callers then append the field data and write it. Record "D" always gets module 1,
        /// whatever is passed in.
        /// </summary>
        void intestarigocu(string tiporecord, string cfazienda, int modulo, int progressivo, bool? swconferma, string progressivoentratel)
        {
            // The layout is: type, company tax code padded to 16, an 8-digit module, the recipient
            // tax code or 16 blanks, a 5-digit progressive, a 17-character protocol, a 6-character
            // Entratel progressive, 14 filler characters, the correction code, 4 filler characters
            // and a confirmation digit. For example type "D" with progressive 15 gives module
            // "00000001" and progressive "00015".
            recorddati = new System.Text.StringBuilder();
            recorddati.Append(tiporecord);
            recorddati.Append(cfazienda.PadRight(16));
            if (tiporecord == "D")
                modulo = 1;
            recorddati.Append((modulo.ToString("00000000")));
            // cfpercipiente is a shared field, and its value is written into the prefix as it
            // stands when this method runs. An empty value gives blanks.
            if (!string.IsNullOrEmpty(cfpercipiente))
                recorddati.Append(cfpercipiente.PadRight(16));
            else
                recorddati.Append(filler(16));
            recorddati.Append(progressivo.ToString("00000"));

            // ProtocolloInvio is written only when an Entratel progressive is also passed.
            // Otherwise D records get seventeen zeros and other records seventeen blanks.
            if (!string.IsNullOrEmpty(progressivoentratel) && !string.IsNullOrEmpty(ProtocolloInvio))
                recorddati.Append(ProtocolloInvio.PadRight(17));
            else
            {
                if (tiporecord == "D")
                    recorddati.Append("00000000000000000");
                else
                    recorddati.Append("                 ");
            }
            // Without an Entratel progressive, D records get "000000" and other records six
            // blanks. A given progressive is appended unchanged, without padding.
            if (string.IsNullOrEmpty(progressivoentratel))
            {
                if (tiporecord == "D")
                    recorddati.Append("000000");
                else
                    recorddati.Append("      ");
            }
            else
                recorddati.Append(progressivoentratel);
            recorddati.Append(filler(14));
            // The correction code is written only with an Entratel progressive; otherwise a single
            // blank holds its place.
            if (!string.IsNullOrEmpty(progressivoentratel))
                recorddati.Append(TipoRettificaCU.Codice);
            else
                recorddati.Append(" ");
            recorddati.Append(filler(4)); 
            // The last character is "1" only when swconferma is true; null and false both give
            // "0".
            if (swconferma.GetValueOrDefault())
                recorddati.Append("1");
            else
                recorddati.Append("0");
        }

        #endregion
    }
}
