/*
 * Builds the per-recipient records of a fixed-layout telematic file for one company and sends them
 * to a StreamWriter. provider supplies header rows, detail rows and registry data for the year
 * held in AnnoRedditi. For each header row, the method first writes a D record through
 * FileTelematicoCURigoD. It then writes one G record per detail row, which can be turned off by
 * the correction code in TipoRettificaCU. Each G record is built by a fixed order of calls:
 * intestarigocu opens it, a long run of infofloppy calls adds coded fields, and scrivirecord
 * writes the shared recorddati member to the file.
 */
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;
using DichiarazioniAnnuali.Classi;
using DichiarazioniAnnuali.Stampe;
using DichiarazioniAnnuali.View;
using DichiarazioniAnnuali.Model;
using System.Windows.Threading;
using Libreria;
using Controlli;
using Main;
using GestioneAnagrafica.Model;
using IntegrazioneWSRedditoMP;
using System.Resources;
using Microsoft.EntityFrameworkCore;
using Newtonsoft.Json;
using System.Dynamic;


namespace DichiarazioniAnnuali.VVModel
{
  public partial class DichiarazioniAnnualiVVM : ZENRELORModel
  {
    #region FileTelematiche


    /// <summary>
    /// Writes D and G records for every header row of azienda, or only for the rows listed in idld
    /// when it is given. datafirmasostituto is passed through unchanged to every D record. Nothing
    /// is returned; output goes to file770 through the helper calls, and StringaStampa is updated
    /// for each recipient.
    /// </summary>
    private void FileTelematicoCULD2015(Aziende azienda, StreamWriter file770, DateTime? datafirmasostituto, ObservableCollection<InfoCud> idld)
    {
      ObservableCollection<Ldtestata770> ldtestata = new();
      ObservableCollection<Lddettaglio770> listaDettagli = new();
      ObservableCollection<Annotazioni770> listaAnnotazioni = new();

      // Loads header, detail and annotation rows for the company and AnnoRedditi, with both
      // intermediate filters passed as null. Because these are out arguments, the collections
      // created just above are replaced by whatever the provider returns. The annotation list is
      // not read again in this method.
      provider.GetDatiStampa(azienda, null, null, AnnoRedditi, out ldtestata, out listaDettagli, out listaAnnotazioni);
      PercipienteStampa percipiente = null;
      // Company registry data for the same year; it is loaded once and reused for every D record
      // in the loop.
      AziendaStampa infoazienda = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);
      ObservableCollection<int?> listaEstinti = new(ldtestata.Select(x => x.IdEstinto).Distinct());

      // Headers are handled in ascending Progressivo order, so the D and G records in the file
      // follow that sequence, whatever order the provider returned them in.
      foreach (var progressivo in ldtestata.OrderBy(x => x.Progressivo))
      {
        //controlla se va fatta rettifica del CUD nel cud iniziale
        if (idld != null)
        {
          // When idld is given, it works as a whitelist. A header whose Id does not appear as an
          // IdTestata in idld is skipped entirely, with no D or G records. If idld is null, every
          // header is processed.
          var id = idld.FirstOrDefault(x => x.IdTestata == progressivo.Id);
          if (id == null)
            continue;
        }

        // Short alias for the header's progressive number. Every infofloppy call below passes it
        // to tie each field to this recipient.
        var pro = progressivo.Progressivo;
        // Recipient registry data is fetched once per header. It is used both for the progress
        // text and for the D record.
        percipiente = provider.GetDatiAnagraficiPercipiente(progressivo.IdAnagrafica, AnnoRedditi);
        // Progress text for the user interface, combining the company name and the recipient name.
        // It is overwritten on each iteration, so it always shows the recipient currently being
        // written.
        StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;
        if (idld != null)
        {
          // With a correction list and a code other than "R", the D record receives the
          // ProgressivoEntratel stored on the matching InfoCud entry. With code "R", or with no
          // list, the overload without that argument is used.
          if (TipoRettificaCU.Codice != "R")
          {
            // This lookup uses the same predicate as the whitelist check above, so infcu cannot be
            // null here; a missing entry would already have caused a continue.
            var infcu = idld.FirstOrDefault(x => x.IdTestata == progressivo.Id);
            FileTelematicoCURigoD(azienda, percipiente, progressivo, null, infoazienda, progressivo.Progressivo, datafirmasostituto, infcu.ProgressivoEntratel);
          }
          else
          {
            // Code "R" goes through the same D record call as the uncorrected case, so no
            // ProgressivoEntratel is passed.
            FileTelematicoCURigoD(azienda, percipiente, progressivo, null, infoazienda, progressivo.Progressivo, datafirmasostituto);
          }
        }
        else
        {

          // Without a correction list, every header gets a plain D record.
          FileTelematicoCURigoD(azienda, percipiente, progressivo, null, infoazienda, progressivo.Progressivo, datafirmasostituto);
        }
        // G records are written when there is no correction list, or when the correction code is
        // anything other than "A". With code "A" and a list present, only the D records above go
        // into the file.
        if (idld == null || TipoRettificaCU.Codice != "A")
        {
          // Only detail rows belonging to this header are written, in ascending Rigo order. A
          // header with no detail rows produces a D record and no G record.
          foreach (Lddettaglio770 dettaglio in listaDettagli.Where(x => x.IdTestata == progressivo.Id).OrderBy(x => x.Rigo))
          {
            // Opens a G record keyed by company tax code, detail Rigo and header progressive. This
            // call must come before the infofloppy calls for the row, since scrivirecord at the
            // end of the loop body closes the sequence for this row.
            intestarigocu("G", azienda.CodiceFiscale, dettaglio.Rigo, progressivo.Progressivo);
            // Page code shared by all the numbered fields up to the family block. The social
            // security block below passes "DC" directly instead.
            string page1 = "DB";
            // Module number 1 is used for every DB and DC field. Only the family block swaps it
            // for the row numbers 801 to 810.
            var part = 1;
            // Each infofloppy call gives page, company tax code, progressive, module or row, field
            // number, format code and value. Only the fields listed here are sent, so the gaps in
            // the numbering are never written.
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 1, "VP", dettaglio.RedditiDetrazioni);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 2, "N1", dettaglio.TipoRapporto);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 3, "VP", dettaglio.RedditiPensione);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 4, "VP", dettaglio.RedditiAssimilati);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 5, "VP", dettaglio.AssegniConiuge);
            // Day counts of 366 or more are capped at 365; for example 366 becomes 365, while 200
            // passes through unchanged. A null value counts as 0 only for the comparison, so null
            // itself is still passed on.
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 6, "N3", (dettaglio.GiorniDetrazioni ?? 0) >= 366 ? (short)365 : dettaglio.GiorniDetrazioni);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 7, "N3", dettaglio.GiorniPensione);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 8, "DT", dettaglio.DataInizioRapportoLavoro);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 9, "DT", dettaglio.DataFineRapportoLavoro);
            // A flag value goes with the "CB" format code, the same pairing used for the other
            // boolean-style fields below.
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 10, "CB", dettaglio.swInterruzioneRapporto);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 11, "VP", dettaglio.RitenuteIrpef);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 12, "VP", dettaglio.AddizionaleRegionale);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 16, "VP", dettaglio.AddizionaleComunaleAcconto);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 17, "VP", dettaglio.AddizionaleComunaleSaldo);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 19, "VP", dettaglio.AddizionaleComunaleAccontoAnnoSuccessivo);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 20, "VP", dettaglio.RitenuteIrpefSospese);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 21, "VP", dettaglio.AddizionaleRegionaleSospesa);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 23, "VP", dettaglio.AddizionaleComunaleSospesaAcconto);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 24, "VP", dettaglio.AddizionaleComunaleSospesaSaldo);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 31, "VP", dettaglio.PrimoAccontoIrpef);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 32, "VP", dettaglio.SecondoAccontoIrpef);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 33, "VP", dettaglio.AccontoAddizionaleComunale);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 34, "VP", dettaglio.CedolareSeccaPrimaRataAcconto);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 35, "VP", dettaglio.CedolareSeccaSecondaRataAcconto);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 36, "VP", dettaglio.AccontiSospesi);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 37, "VP", dettaglio.AccontoAddizionaleComunaleSospeso);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 38, "VP", dettaglio.CedolareSeccaAccontiSospesi);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 51, "VP", dettaglio.PrimoAccontoIrpefConiuge);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 52, "VP", dettaglio.SecondoAccontoIrpefConiuge);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 53, "VP", dettaglio.AccontoAddizionaleComunaleConiuge);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 54, "VP", dettaglio.CedolareSeccaPrimaRataAccontoConiuge);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 55, "VP", dettaglio.CedolareSeccaSecondaRataAccontoConiuge);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 56, "VP", dettaglio.AccontiSospesiConiuge);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 57, "VP", dettaglio.AccontoAddizionaleComunaleSospesoConiuge);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 58, "VP", dettaglio.CedolareSeccaAccontiSospesiConiuge);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 61, "VP", dettaglio.CreditoIrpefNonRimborsato);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 62, "VP", dettaglio.CreditoRegionaleNonRimborsato);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 63, "VP", dettaglio.CreditoComunaleNonRimborsato);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 64, "VP", dettaglio.CreditoCedolareNonRimborsato);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 65, "VP", dettaglio.CreditoIrpefNonRimborsatoConiuge);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 66, "VP", dettaglio.CreditoRegionaleNonRimborsatoConiuge);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 67, "VP", dettaglio.CreditoComunaleNonRimborsatoConiuge);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 68, "VP", dettaglio.CreditoCedolareNonRimborsatoConiuge);
            // Each code field ("NP") is immediately followed by its amount field ("VP"), six pairs
            // in all, on consecutive field numbers.
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 71, "NP", dettaglio.CodiceOnere1);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 72, "VP", dettaglio.ImportoOnere1);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 73, "NP", dettaglio.CodiceOnere2);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 74, "VP", dettaglio.ImportoOnere2);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 75, "NP", dettaglio.CodiceOnere3);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 76, "VP", dettaglio.ImportoOnere3);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 77, "NP", dettaglio.CodiceOnere4);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 78, "VP", dettaglio.ImportoOnere4);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 79, "NP", dettaglio.CodiceOnere5);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 80, "VP", dettaglio.ImportoOnere5);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 81, "NP", dettaglio.CodiceOnere6);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 82, "VP", dettaglio.ImportoOnere6);
            // ImpostaLorda is sent with the "NP" format code, unlike the neighbouring amounts,
            // which use "VP".
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 101, "NP", dettaglio.ImpostaLorda);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 102, "VP", dettaglio.DetrazioniFamiliari);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 103, "VP", dettaglio.DetrazioniFamiglieNumerose);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 104, "VP", dettaglio.CreditoFamiglieNumerose);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 105, "VP", dettaglio.CreditoFamiglieNumeroseNonRiconosciuto);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 106, "VP", dettaglio.CreditoFamiglieNumeroseRecuperato);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 107, "VP", dettaglio.DetrazioniLavoroDipendente);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 108, "VP", dettaglio.DetrazioniOneri);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 109, "VP", dettaglio.DetrazioniCanoniLocazione);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 110, "VP", dettaglio.CreditoPerCanoni);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 111, "VP", dettaglio.CreditoPerCanoniNonRiconosciuto);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 112, "VP", dettaglio.CreditoPerCanoniRecuperato);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 113, "VP", dettaglio.TotaleDetrazioni);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 114, "VP", dettaglio.CreditoImpostaEstero);
            // Both "N3" and "DA" below are format codes handed to infofloppy; the formatting they
            // select is decided there.
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 115, "N3", dettaglio.CodiceEstero);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 116, "DA", dettaglio.AnnoRedditoEstero);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 117, "VP", dettaglio.RedditoEstero);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 118, "VP", dettaglio.ImpostaEstero);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 119, "N1", dettaglio.CodiceBonus);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 120, "VP", dettaglio.BonusErogato);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 121, "N3", dettaglio.BonusNonErogato);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 141, "NP", dettaglio.PrevidenzaComplementare);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 142, "VP", dettaglio.ContibutiPrevCompEsclPunti1e2);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 143, "VP", dettaglio.ContibutiPrevCompNonEsclPunti1e2);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 144, "VP", dettaglio.TFRDestinatoAFondo);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 145, "DT", dettaglio.DataIscrizioneFondo);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 146, "VP", dettaglio.ContibutiPrevCompPrimaOccupazAnno);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 147, "NP", dettaglio.ContibutiPrevCompEccedenti);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 148, "VP", dettaglio.ContibutiPrevCompPrimaOccupazTotale);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 149, "VP", dettaglio.Differenziale);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 150, "CB", dettaglio.AnniResidui);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 151, "VP", dettaglio.PrevCompFamiliariACarico);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 152, "VP", dettaglio.PrevCompFamiliariACaricoDedotti);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 153, "VP", dettaglio.PrevCompFamiliariACaricoNonDedotti);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 161, "VP", dettaglio.TotaleOneriEsclusiPunti1e2);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 162, "VP", dettaglio.TotaleOneriNoEsclusiPunti1e2);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 163, "VP", dettaglio.ContributiEntiAssistenzialiDedotti);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 164, "VP", dettaglio.ContributiEntiAssistenzialiNonDedotti);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 166, "CB", dettaglio.AssicurazioniSanitarie);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 171, "VP", dettaglio.ContributoSolidarieta);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 172, "VP", dettaglio.ContributoSolidarietaSospeso);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 173, "VP", dettaglio.ContrTrattPensRedditoNetto);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 174, "VP", dettaglio.ContrTrattPensTrattenuto);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 175, "VP", dettaglio.ContrTrattPensFrontalieri);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 184, "VP", dettaglio.IrpefPost2802AnnoPrec);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 186, "VP", dettaglio.IrpefDaVersare);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 191, "CB", dettaglio.ApplicazioneMaggioreRitenuta);
            // CasiParticolari is sent as free text with "AN", so its value is not converted before
            // the call.
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 192, "AN", dettaglio.CasiParticolari);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 201, "VP", dettaglio.IncrementoProdTotaleRedditi);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 202, "VP", dettaglio.IncrementoProdTotaleRitenute);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 203, "VP", dettaglio.IncrementoProdRitenuteSospese);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 204, "CB", dettaglio.IncrementoProdVedereIstruzioni);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 205, "VP", dettaglio.IncrementoProdRedditiNonImponibili);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 221, "VP", dettaglio.TitoloImpostaTotaleRedditi);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 222, "VP", dettaglio.TitoloImpostaTotaleRitenute);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 223, "VP", dettaglio.TitoloImpostaTotaleIrpefSospesa);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 241, "VP", dettaglio.LSUQuotaEsente);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 242, "VP", dettaglio.LSUQuotaImponibile);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 243, "VP", dettaglio.LSURitenuteIrpef);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 244, "VP", dettaglio.LSUAddizionaleRegionale);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 245, "VP", dettaglio.LSUIrpefSospesa);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 246, "VP", dettaglio.LSUAddizionaleRegionaleSospesa);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 261, "VP", dettaglio.TassSeparataCompensiDetrazioni);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 262, "VP", dettaglio.TassSeparataCompensiNoDetrazioni);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 263, "VP", dettaglio.TassSeparataRitenute);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 264, "VP", dettaglio.TassSeparataRitenuteSospese);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 301, "VP", dettaglio.RedditoCompresoPunto1);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 302, "VP", dettaglio.RedditoCompresoPunto3);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 303, "VP", dettaglio.RedditoCompresoPunto4);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 304, "VP", dettaglio.RedditoCompresoPunto5);
            // A tax code field uses the "CF" format, the same one used for the family members' tax
            // codes in rows 801 to 810.
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 305, "CF", dettaglio.CodiceFiscaleAltro);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 308, "VP", dettaglio.RedditoConguagliato);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 309, "VP", dettaglio.RedditoConguagliato3);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 310, "VP", dettaglio.RedditoConguagliato4);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 311, "VP", dettaglio.RedditoConguagliato5);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 312, "VP", dettaglio.StraordinarioConguagliato);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 313, "VP", dettaglio.RitenuteAltro);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 314, "VP", dettaglio.ImpostaSostitutivaAltro);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 315, "VP", dettaglio.AddizionaleRegionaleAltro);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 316, "VP", dettaglio.AddizionaleComunaleAccontoAltro);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 317, "VP", dettaglio.AddizionaleComunaleSaldoAltro);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 323, "VP", dettaglio.IncrementoProdRedditiAltro);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 324, "VP", dettaglio.IncrementoProdRitenuteAltro);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 326, "CB", dettaglio.IncrementoProdVedereIstruzioniAltro);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 327, "VP", dettaglio.IncrementoProdRedditiNonImpAltro);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 328, "VP", dettaglio.LSUQuotaEsenteAltro);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 329, "VP", dettaglio.LSUQuotaImponibileAltro);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 330, "VP", dettaglio.LSURitenuteIrpefAltro);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 331, "VP", dettaglio.LSUAddizionaleRegionaleAltro);
            // The amounts in fields 401 to 413 are written in numeric order, right before the
            // family block begins.
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 401, "VP", dettaglio.TFRSommeAnno);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 402, "VP", dettaglio.TFRAccontiAnno);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 403, "VP", dettaglio.TFRDetrazioniAnno);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 404, "VP", dettaglio.TFRRitenuteAnno);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 405, "VP", dettaglio.TFRRitenuteSospeseAnno);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 406, "VP", dettaglio.TFRRitenuteAnniPrecedenti);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 407, "VP", dettaglio.TFRRitenuteAnniPrecedentiSospese);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 408, "VP", dettaglio.TFRQuoteSpettanti2122);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 409, "VP", dettaglio.TFRAccantonamentoAl2000);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 410, "VP", dettaglio.TFRAccantonamentoDal2001);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 411, "VP", dettaglio.TFRVersatoAlFondoAl2000);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 412, "VP", dettaglio.TFRVersatoAlFondoDal2001);
            infofloppy(page1, azienda.CodiceFiscale, pro, part, 413, "VP", dettaglio.TFRVersatoAlFondoDal2007);

            # region Pagina 8
            // In the family block the module argument becomes a row number: 801 is the spouse, 802
            // the first child, 803 the first other family member, 804 to 809 further members, and
            // 810 a single percentage.
            infofloppy(page1, azienda.CodiceFiscale, pro, 801, 1, "CB", dettaglio.FamiliariswConiuge);
            infofloppy(page1, azienda.CodiceFiscale, pro, 801, 4, "CF", dettaglio.FamiliariConiugeCodiceFiscale);
            infofloppy(page1, azienda.CodiceFiscale, pro, 801, 5, "N2", dettaglio.FamiliariConiugeMesiCarico);
            // valore is reused for rows 802 and 803. It is always reassigned before use, so a
            // value cannot leak from one row into the next.
            var valore = "";
            // The type field (field 1) of row 802 is written only when one of the two flags is
            // true. Otherwise the field is omitted, while the tax code and the rest of the row are
            // still sent.
            if (dettaglio.FamiliariswPrimoFiglio == true || dettaglio.FamiliariswPrimoFiglioDisabile == true)
            {
              // The disabled flag takes priority. Both flags true gives "D", and only
              // FamiliariswPrimoFiglio true gives "F".
              valore = dettaglio.FamiliariswPrimoFiglioDisabile == true ? "D" : "F";
              infofloppy(page1, azienda.CodiceFiscale, pro, 802, 1, "AN", valore);
            }
            // These row 802 fields are sent whether or not the type field was written above.
            infofloppy(page1, azienda.CodiceFiscale, pro, 802, 4, "CF", dettaglio.FamiliariPrimoFiglioCodiceFiscale);
            infofloppy(page1, azienda.CodiceFiscale, pro, 802, 5, "N2", dettaglio.FamiliariPrimoFiglioMesiCarico);
            infofloppy(page1, azienda.CodiceFiscale, pro, 802, 6, "N2", dettaglio.FamiliariPrimoFiglioswMinore3anni);
            // This field identifier is passed as the string "A07" instead of an integer. The same
            // form is used for row 803, rows 804 to 809, and "A19" in the DC block.
            infofloppy(page1, azienda.CodiceFiscale, pro, 802, "A07", "PC", dettaglio.FamiliariPrimoFiglioPercDetrazione);
            infofloppy(page1, azienda.CodiceFiscale, pro, 802, 8, "CB", dettaglio.FamiliariPrimoFiglioPercDetraAlternativa);



            // The type code for row 803 is produced only when at least one of the three flags is
            // true.
            if (dettaglio.FamiliariAltroswFiglio == true || dettaglio.FamiliariAltroswAltroFamiliare == true || dettaglio.FamiliariAltroswDisabile == true)
            {
              // Priority is D over A over F. For example, AltroFamiliare alone gives "A",
              // AltroFamiliare plus Disabile gives "D", and Figlio alone gives "F".
              valore = dettaglio.FamiliariAltroswAltroFamiliare == true ? "A" : "F";
              // This second assignment is applied last so that the disabled flag overrides any
              // earlier choice.
              valore = dettaglio.FamiliariAltroswDisabile == true ? "D" : valore;
              infofloppy(page1, azienda.CodiceFiscale, pro, 803, 1, "AN", valore);
            }
            // Like row 802, the remaining fields of row 803 are sent even when no type code was
            // written.
            infofloppy(page1, azienda.CodiceFiscale, pro, 803, 4, "CF", dettaglio.FamiliariAltroCodiceFiscale);
            infofloppy(page1, azienda.CodiceFiscale, pro, 803, 5, "N2", dettaglio.FamiliariAltroMesiCarico);
            infofloppy(page1, azienda.CodiceFiscale, pro, 803, 6, "N2", dettaglio.FamiliariAltroswMinore3Anni);
            infofloppy(page1, azienda.CodiceFiscale, pro, 803, "A07", "PC", dettaglio.FamiliariAltroPercDetrazione);
            infofloppy(page1, azienda.CodiceFiscale, pro, 803, 8, "CB", dettaglio.FamiliariAltroPercDetraAlternativa);

            // Rows 804 to 809 are filled from properties whose names end in 4 to 9, such as
            // FamiliariAltroCodiceFiscale4, which are read by reflection. If a property is missing
            // or has a different type, the ?. and as operators turn bridator value into null instead of
            // throwing. The same precedence rule is applied: D over A over F.
            for (int i = 4; i < 10; i++)
            {
              // The property lookups are repeated for each flag. The condition is true only when
              // at least one of the three numbered flags reads as true.
              if (((dettaglio.GetType().GetProperty("FamiliariAltroswFiglio" + i.ToString())?.GetValue(dettaglio) as bool?) == true) ||
                  ((dettaglio.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + i.ToString())?.GetValue(dettaglio) as bool?) == true) ||
                  ((dettaglio.GetType().GetProperty("FamiliariAltroswDisabile" + i.ToString())?.GetValue(dettaglio) as bool?) == true))
              {

                // The same two-step priority as row 803, using a local so that the outer valore is
                // left untouched.
                var valore1 = (dettaglio.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + i.ToString())?.GetValue(dettaglio) as bool?) == true ? "A" : "F";
                valore1 = (dettaglio.GetType().GetProperty("FamiliariAltroswDisabile" + i.ToString())?.GetValue(dettaglio) as bool?) == true ? "D" : valore1;
                // The row number is derived from the loop counter; for example, i = 6 writes row
                // 806.
                infofloppy(page1, azienda.CodiceFiscale, pro, 800 + i, 1, "AN", valore1);

              }
              // The tax code is read by name and cast with as string, so a missing property or a
              // non-string value reaches infofloppy as null.
              infofloppy(page1, azienda.CodiceFiscale, pro, 800 + i, 4, "CF", dettaglio.GetType().GetProperty("FamiliariAltroCodiceFiscale" + i.ToString())?.GetValue(dettaglio) as string);
              infofloppy(page1, azienda.CodiceFiscale, pro, 800 + i, 5, "N2", dettaglio.GetType().GetProperty("FamiliariAltroMesiCarico" + i.ToString())?.GetValue(dettaglio) as int?);
              infofloppy(page1, azienda.CodiceFiscale, pro, 800 + i, 6, "N2", dettaglio.GetType().GetProperty("FamiliariAltroswMinore3Anni" + i.ToString())?.GetValue(dettaglio) as int?);
              infofloppy(page1, azienda.CodiceFiscale, pro, 800 + i, "A07", "PC", dettaglio.GetType().GetProperty("FamiliariAltroPercDetrazione" + i.ToString())?.GetValue(dettaglio) as decimal?);
              infofloppy(page1, azienda.CodiceFiscale, pro, 800 + i, 8, "CB", dettaglio.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + i.ToString())?.GetValue(dettaglio) as bool?);
            }
            // Row 810 carries a single percentage field, number 1, with the "PC" format.
            infofloppy(page1, azienda.CodiceFiscale, pro, 810, 1, "PC", dettaglio.FamiiliariPercentualeFamiglieNumerose);

            #endregion

            #region Pagina 3


            // The social security block uses page "DC" with module 1. Its fields are appended to
            // the same G record as the DB and family fields above.
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 1, "N10", dettaglio.DatiPrevidenzialiMatricolaAzienda);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 2, "CB", dettaglio.DatiPrevidenzialiswINPS);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 3, "CB", dettaglio.DatiPrevidenzialiswAltroEnte);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 4, "VP", dettaglio.DatiPrevidenzialiImponibilePrevidenziale);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 5, "VP", dettaglio.DatiPrevidenzialiImponibileIVS);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 6, "VP", dettaglio.DatiPrevidenzialiContributiTrattenuti);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 7, "CB", dettaglio.DatiPrevidenzialiswTuttiMesiEMENS);
            // cont records whether any of the twelve monthly properties returned a non-null value.
            // This decides whether the monthly string is written at all.
            bool cont = false;
            // Builds a twelve-character string, one character per month from 01 to 12.
            System.Text.StringBuilder coduni = new System.Text.StringBuilder();
            // Months are numbered 1 to 12 and formatted with two digits, so property names end in
            // 01 to 12.
            for (int j = 1; j < 13; j++)
            {
              // The month flag is read by reflection. A missing property or a non-bool value
              // yields null.
              bool? val = dettaglio.GetType().GetProperty("DatiPrevidenzialiswUniemens" + j.ToString("00"))?.GetValue(dettaglio) as bool?;
              // A false value still sets cont, because only null counts as not provided.
              if (val != null)
                cont = true;
              // True becomes '1', and false or null becomes '0'. For example, true for months 01
              // and 03 and false for the rest gives "101000000000".
              if ((val ?? false) == true)
                coduni.Append("1");
              else
                coduni.Append("0");
            }
            // Field 8 is written only when at least one month was non-null. If all twelve are null
            // or missing, the field is left out rather than sent as twelve zeros.
            if (cont)
              infofloppy("DC", azienda.CodiceFiscale, pro, part, 8, "CB12", coduni.ToString());
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 9, "VP", dettaglio.DatiPrevidCollaboratoriCompensi);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 10, "VP", dettaglio.DatiPrevidCollaboratoriContributiDovuti);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 11, "VP", dettaglio.DatiPrevidCollaboratoriContributiTratten);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 12, "VP", dettaglio.DatiPrevidCollaboratoriContributiVersati);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 13, "CB", dettaglio.DatiPrevidCollaboratoriswMesiTuttiEmens);
            // Both the flag and the buffer are reset so that the collaborators' months are not
            // mixed with the previous twelve.
            cont = false;
            // A new builder is used so the string starts again from zero length.
            coduni = new System.Text.StringBuilder();
            for (int j = 1; j < 13; j++)
            {
              // The same encoding as field 8, applied to the DatiPrevidenzialiswMesiCollab01 to 12
              // properties.
              bool? val = dettaglio.GetType().GetProperty("DatiPrevidenzialiswMesiCollab" + j.ToString("00"))?.GetValue(dettaglio) as bool?;
              if (val != null)
                cont = true;
              if ((val ?? false) == true)
                coduni.Append("1");
              else
                coduni.Append("0");
            }
            // Field 14 follows the same rule as field 8: it is written only if at least one
            // collaborator month was non-null.
            if (cont)
              infofloppy("DC", azienda.CodiceFiscale, pro, part, 14, "CB12", coduni.ToString());
            // The INPDAP fields from 15 to 32 are sent directly from the detail row, with no
            // conditions.
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 15, "CF", dettaglio.INPDAPCodiceFiscaleAmministrazione);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 16, "AN", dettaglio.INPDAPCodiceIdentificativo);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 17, "AN", dettaglio.INPDAPCodiceIdentificativoMEF);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 18, "NP", dettaglio.INPDAPCassaPensionistica);
            // Field 19 is identified by the string "A19" while its neighbours use integers,
            // matching the "A07" form used in the family rows.
            infofloppy("DC", azienda.CodiceFiscale, pro, part, "A19", "NP", dettaglio.INPDAPCassaPrevidenziale);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 20, "NP", dettaglio.INPDAPCassaCredito);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 21, "NP", dettaglio.INPDAPCassaENPDEP);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 22, "DA", dettaglio.INPDAPAnnoRiferimento);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 23, "VP", dettaglio.INPDAPImponibilePensionistico);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 24, "VP", dettaglio.INPDAPContributiPensionistici);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 25, "VP", dettaglio.INPDAPImponibiliiTFS);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 26, "VP", dettaglio.INPDAPContributiTFS);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 27, "VP", dettaglio.INPDAPImponibileTFR);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 28, "VP", dettaglio.INPDAPContributiTFR);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 29, "VP", dettaglio.INPDAPImponibileCassaCredito);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 30, "VP", dettaglio.INPDAPContributiCassaCredito);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 31, "VP", dettaglio.INPDAPImponibileENPDEP);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 32, "VP", dettaglio.INPDAPContributiENPDEP);
            // The third monthly loop reuses cont and coduni after a reset, this time for the
            // INPDAPUniemens01 to 12 properties.
            cont = false;
            coduni = new System.Text.StringBuilder();
            for (int j = 1; j < 13; j++)
            {
              // Values are read and encoded exactly as in the two earlier monthly loops.
              bool? val = dettaglio.GetType().GetProperty("INPDAPUniemens" + j.ToString("00"))?.GetValue(dettaglio) as bool?;
              if (val != null)
                cont = true;
              if ((val ?? false) == true)
                coduni.Append("1");
              else
                coduni.Append("0");
            }
            // Field 33 is sent unconditionally and is placed between the loop and field 34. The
            // loop only prepares the string, so this order keeps the fields in ascending number.
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 33, "CB", dettaglio.INPDAPUniemensTutti);
            // Field 34 is skipped when every INPDAP month is null or missing.
            if (cont)
              infofloppy("DC", azienda.CodiceFiscale, pro, part, 34, "CB12", coduni.ToString());
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 35, "AN", dettaglio.INAILQualifica);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 36, "N11", dettaglio.INAILPAT);
            // Both INAIL dates use the "D4" format code rather than the "DT" format used for the
            // other dates.
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 37, "D4", dettaglio.INAILDataInizio);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 38, "D4", dettaglio.INAILDataIFine);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 39, "AN", dettaglio.INAILCodiceComune);
            infofloppy("DC", azienda.CodiceFiscale, pro, part, 40, "CB", dettaglio.INAILPersonaleViaggiante);

            #endregion
            // Passes recorddati, a class member rather than a local, to scrivirecord for file770.
            // It runs once per detail row, after the G header call and all field calls for that
            // row, so moving it earlier would leave out the fields that follow it.
            scrivirecord(file770, recorddati);
          }
        }
      }
    }

    #endregion
  }
}
