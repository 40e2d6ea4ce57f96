/*
 * Builds the fixed-width records of the declaration file: the SS section in two layouts, the Z
 * trailer, and the helpers that fill and write each record. A header call such as intestarigo
 * replaces the shared recorddati builder with a new record. infofloppy appends 24-character
 * key-and-value fields to that record; when the record is nearly full, it writes it and opens a
 * continuation record with the same letter. scrivirecord pads and writes the line and counts it by
 * its first letter. ChiudiFileTelematico reads those counters, so the trailer must come after
 * every other record.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.Model.Quadri;
using DichiarazioniAnnuali.Reports;
using GestioneAnagrafica.AS;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.Properties;
using GestioneAnagrafica.Reports;
using GestioneAnagrafica.Reports.Studi;
using GestioneAnagrafica.UserControls;
using GestioneAnagrafica.VM;
using Libreria;
using LibreriaPDF;
using Microsoft.Win32;
using Newtonsoft.Json;
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using static Libreria.Controlli;

namespace DichiarazioniAnnuali.VVModel
{       
    /// <summary>
    /// Classe gestione dichiarazioni redditi
    /// </summary>
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// effettua la scrittura del quadro SS
        /// </summary>
        /// <param name="azienda"></param>
        /// <param name="file770"></param>
        private void FileTelematicoSS2014(Aziende azienda, StreamWriter file770)
        {
            // Reads the SS sections stored for the company and tax year. A null result writes
            // nothing, and an empty collection also writes nothing because the loop body never
            // runs.
            ObservableCollection<Quadross> quadross = provider.GetQuadriSS(azienda.Id, AnnoRedditi);
            if (quadross != null)
            {
                //il primo passaggio serve per la dichiarazione principale
                int pagina = 1;
                // In LINQ ordering, null IdEstinto values sort first, so the main declaration
                // comes before those of merged companies. Each item opens bridator own J record, and
                // pagina stays 1 for all of them.
                foreach (Quadross ss in quadross.OrderBy(x => x.IdEstinto))
                {
                    // Starts a new J record with the company code and module 1. Whatever
                    // recorddati held before is discarded, so the previous record must already
                    // have gone through scrivirecord.
                    intestarigo("J", azienda.CodiceFiscale, pagina);
                    // Only a merged company's section carries its own fiscal code, in row 1 field
                    // 1. It is written as CF type, so it is trimmed, uppercased and left-aligned
                    // in 16 characters.
                    if (ss.IdEstinto.HasValue)
                        infofloppy("SS", azienda.CodiceFiscale, pagina, 1, 1, "CF", provider.GetCodiceFiscaleEstinto(ss.IdEstinto));

                    // Row 2 amounts use type VP. checkvalore drops null and zero amounts, so only
                    // nonzero fields reach the record. Each written field takes 24 characters: for
                    // example, key SS002001 followed by the amount right-aligned in 16 characters.
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 1, "VP", ss.RitenuteIrpef);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 2, "VP", ss.RitenuteIrpefSospese);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 3, "VP", ss.CreditiRecuperati);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 4, "VP", ss.AddizionaleRegionaleAnnoPrec);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 5, "VP", ss.AddizionaleRegionaleRapportiCessati);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 6, "VP", ss.AddizionaleRegionaleSospesa);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 7, "VP", ss.IrpefPost2802);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 8, "VP", ss.AddizionaleComunaleAnnoPrec);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 9, "VP", ss.AddizionaleComunaleAcconto);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 10, "VP", ss.AddizionaleComunaleRapportiCessati);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 11, "VP", ss.AddizionaleComunaleSaldoSospesa);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 12, "VP", ss.AddizionaleComunaleAccontoSospesa);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 13, "VP", ss.ContributoSolidarieta);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 14, "VP", ss.ContributoSolidarietaSospesa);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 15, "VP", ss.RitenuteOperate);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 16, "VP", ss.RitenuteSospese);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 17, "VP", ss.RitenuteIrpefImposta);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 18, "VP", ss.AddizionaleRegionaleImposta);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 19, "VP", ss.RitenuteIrpefImpostaSospese);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 20, "VP", ss.AddizionaleRegionaleImpostaSospese);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 21, "VP", ss.RitenuteOperateTassazioneSeparata);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 22, "VP", ss.RitenuteSospeseTassazioneSeparata);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 23, "VP", ss.RitenuteOperateTFR);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 24, "VP", ss.RitenuteSospeseTFR);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 25, "VP", ss.AFSaldoIRPEFAnnoPrecedente);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 26, "VP", ss.AFSaldoIRPEFAnnoPrecedenteInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 27, "VP", ss.AFPrimoAccontoIRPEF);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 28, "VP", ss.AFPrimoAccontoIRPEFInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 29, "VP", ss.AFAddizionaleRegionaleAnnoPrecedente);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 30, "VP", ss.AFAddizionaleRegionaleAnnoPrecInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 31, "VP", ss.AFSaldoAddComunaleAnnoPrec);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 32, "VP", ss.AFSaldoAddComunaleAnnoPrecInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 33, "VP", ss.AFAddizionaleComunale);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 34, "VP", ss.AFAddizionaleComunaleInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 35, "VP", ss.AFSecondoAccontoIRPEF);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 36, "VP", ss.AFSecondoAccontoIRPEFInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 37, "VP", ss.AFAccontoTassSeparata);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 38, "VP", ss.AFAccontoTassSeparataInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 39, "VP", ss.AFImpostaPremi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 40, "VP", ss.AFImpostaPremiInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 41, "VP", ss.AFCedolareSeccaAnnoPrec);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 42, "VP", ss.AFCedolareSeccaAnnoPrecInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 43, "VP", ss.AFCedolareSeccaPrimaRata);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 44, "VP", ss.AFCedolareSeccaPrimaRataInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 45, "VP", ss.AFContributoSolidarieta);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 46, "VP", ss.AFContributoSolidarietaInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 47, "VP", ss.AFSecondaRataCedolareSecca);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 48, "VP", ss.AFSecondaRataCedolareSeccaInteressi);

                    // Row 3 has nine fields, numbered 1 to 9 in the same order as in
                    // FileTelematicoSS2015.
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 1, "VP", ss.LARitenuteAcconto);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 2, "VP", ss.LARitenuteImposta);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 3, "VP", ss.LARitenuteSospese);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 4, "VP", ss.LAAddizionaleRegionaleAcconto);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 5, "VP", ss.LAAddizionaleRegionaleImposta);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 6, "VP", ss.LAAddizionaleRegionaleSospesa);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 7, "VP", ss.LAAddizionaleComunaleAcconto);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 8, "VP", ss.LAAddizionaleComunaleImposta);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 9, "VP", ss.LAAddizionaleComunaleSospesa);

                    // Row 4 has fifteen fields, numbered 1 to 15 in the same order as in
                    // FileTelematicoSS2015.
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 1, "VP", ss.OSAddizRegionaleAnnoPrecNonTratt);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 2, "VP", ss.OSAddizComSaldoAnnoPrecNonTratt);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 3, "VP", ss.OSAddizionaleComunaleAcconto);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 4, "VP", ss.OSSaldoIRPEFAnnoPrec);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 5, "VP", ss.OSPrimoAccontoIRPEF);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 6, "VP", ss.OSAddizionaleRegionaleAnnoPrec);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 7, "VP", ss.OSSaldoAddizComunaleAnnoPrec);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 8, "VP", ss.OSAccontoAddizComunale);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 9, "VP", ss.OSSecondoAccontoIRPEF);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 10, "VP", ss.OSAccontoTassazioneSeparata);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 11, "VP", ss.OSImpostaSostitutivaPremi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 12, "VP", ss.OSCedolareSeccaAnnoPrec);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 13, "VP", ss.OSPrimaRataCedolareSecca);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 14, "VP", ss.OSSecondaRataCedolareSecca);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 15, "VP", ss.OSContributoSolidarieta);
                    // Writes the J record for this section, padded to full length. If infofloppy
                    // already wrote earlier full parts of the section, this writes the last
                    // continuation record.
                    scrivirecord(file770, recorddati);
                }
            }
        }

        /// <summary>
        /// effettua la scrittura del quadro SS per l'anno 2015
        /// </summary>
        /// <param name="azienda"></param>
        /// <param name="file770"></param>
        private void FileTelematicoSS2015(Aziende azienda, StreamWriter file770)
        {
            // Follows the same flow as FileTelematicoSS2014: one J record per SS section, main
            // declaration first. Only row 2 is laid out differently.
            ObservableCollection<Quadross> quadross = provider.GetQuadriSS(azienda.Id, AnnoRedditi);
            if (quadross != null)
            {
                //il primo passaggio serve per la dichiarazione principale
                int pagina = 1;
                // OrderBy on the nullable IdEstinto puts sections without it first, so the main
                // declaration comes before merged companies.
                foreach (Quadross ss in quadross.OrderBy(x => x.IdEstinto))
                {
                    // Each section starts a fresh J record with module 1; recorddati is replaced,
                    // not appended to.
                    intestarigo("J", azienda.CodiceFiscale, pagina);
                    if (ss.IdEstinto.HasValue)
                        infofloppy("SS", azienda.CodiceFiscale, pagina, 1, 1, "CF", provider.GetCodiceFiscaleEstinto(ss.IdEstinto));
                    // Fields 1 to 16 match FileTelematicoSS2014; from field 17 the order differs.
                    // The four LSU amounts take fields 19 to 22, so the AF fields move from 25–48
                    // to 27–50 and row 2 ends at field 50 instead of 48.
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 1,"VP", ss.RitenuteIrpef);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 2,"VP", ss.RitenuteIrpefSospese);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 3,"VP", ss.CreditiRecuperati);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 4,"VP", ss.AddizionaleRegionaleAnnoPrec);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 5,"VP", ss.AddizionaleRegionaleRapportiCessati);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 6, "VP", ss.AddizionaleRegionaleSospesa);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 7, "VP", ss.IrpefPost2802);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 8, "VP", ss.AddizionaleComunaleAnnoPrec);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 9, "VP", ss.AddizionaleComunaleAcconto);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 10, "VP", ss.AddizionaleComunaleRapportiCessati);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 11, "VP", ss.AddizionaleComunaleSaldoSospesa);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 12, "VP", ss.AddizionaleComunaleAccontoSospesa);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 13, "VP", ss.ContributoSolidarieta);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 14, "VP", ss.ContributoSolidarietaSospesa);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 15, "VP", ss.RitenuteOperate);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 16, "VP", ss.RitenuteSospese);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 17, "VP", ss.RitenuteIrpefImposta);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 18, "VP", ss.RitenuteIrpefImpostaSospese);
                    // The LSU amounts are written only in this layout; FileTelematicoSS2014 writes
                    // no LSU fields.
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 19, "VP", ss.LSURitenuteIrpef);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 20, "VP", ss.LSUIrpefSospesa);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 21, "VP", ss.LSUAddizionaleRegionale);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 22, "VP", ss.LSUAddizionaleRegionaleSospesa);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 23, "VP", ss.RitenuteOperateTassazioneSeparata);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 24, "VP", ss.AddizionaleRegionaleImpostaSospese);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 25, "VP", ss.RitenuteOperateTFR);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 26, "VP", ss.RitenuteSospeseTFR);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 27, "VP", ss.AFSaldoIRPEFAnnoPrecedente);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 28, "VP", ss.AFSaldoIRPEFAnnoPrecedenteInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 29, "VP", ss.AFPrimoAccontoIRPEF);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 30, "VP", ss.AFPrimoAccontoIRPEFInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 31, "VP", ss.AFAddizionaleRegionaleAnnoPrecedente);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 32, "VP", ss.AFAddizionaleRegionaleAnnoPrecInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 33, "VP", ss.AFSaldoAddComunaleAnnoPrec);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 34, "VP", ss.AFSaldoAddComunaleAnnoPrecInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 35, "VP", ss.AFAddizionaleComunale);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 36, "VP", ss.AFAddizionaleComunaleInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 37, "VP", ss.AFSecondoAccontoIRPEF);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 38, "VP", ss.AFSecondoAccontoIRPEFInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 39, "VP", ss.AFAccontoTassSeparata);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 40, "VP", ss.AFAccontoTassSeparataInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 41, "VP", ss.AFImpostaPremi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 42, "VP", ss.AFImpostaPremiInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 43, "VP", ss.AFCedolareSeccaAnnoPrec);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 44, "VP", ss.AFCedolareSeccaAnnoPrecInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 45, "VP", ss.AFCedolareSeccaPrimaRata);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 46, "VP", ss.AFCedolareSeccaPrimaRataInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 47, "VP", ss.AFContributoSolidarieta);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 48, "VP", ss.AFContributoSolidarietaInteressi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 49, "VP", ss.AFSecondaRataCedolareSecca);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 2, 50, "VP", ss.AFSecondaRataCedolareSeccaInteressi);

                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 1, "VP", ss.LARitenuteAcconto);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 2, "VP", ss.LARitenuteImposta);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 3, "VP", ss.LARitenuteSospese);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 4, "VP", ss.LAAddizionaleRegionaleAcconto);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 5, "VP", ss.LAAddizionaleRegionaleImposta);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 6, "VP", ss.LAAddizionaleRegionaleSospesa);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 7, "VP", ss.LAAddizionaleComunaleAcconto);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 8, "VP", ss.LAAddizionaleComunaleImposta);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 3, 9, "VP", ss.LAAddizionaleComunaleSospesa);

                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 1, "VP", ss.OSAddizRegionaleAnnoPrecNonTratt);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 2, "VP", ss.OSAddizComSaldoAnnoPrecNonTratt);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 3, "VP", ss.OSAddizionaleComunaleAcconto);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 4, "VP", ss.OSSaldoIRPEFAnnoPrec);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 5, "VP", ss.OSPrimoAccontoIRPEF);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 6, "VP", ss.OSAddizionaleRegionaleAnnoPrec);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 7, "VP", ss.OSSaldoAddizComunaleAnnoPrec);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 8, "VP", ss.OSAccontoAddizComunale);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 9, "VP", ss.OSSecondoAccontoIRPEF);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 10, "VP", ss.OSAccontoTassazioneSeparata);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 11, "VP", ss.OSImpostaSostitutivaPremi);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 12, "VP", ss.OSCedolareSeccaAnnoPrec);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 13, "VP", ss.OSPrimaRataCedolareSecca);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 14, "VP", ss.OSSecondaRataCedolareSecca);
                    infofloppy("SS", azienda.CodiceFiscale, pagina, 4, 15, "VP", ss.OSContributoSolidarieta);
                    // Writes the last record of this section. scrivirecord adds one to the J total
                    // for every J record, continuations included.
                    scrivirecord(file770, recorddati);
                }
            }
        }

        /// <summary>
        /// Writes the Z trailer: the letter Z, 14 blanks, then eight 9-digit totals taken from the
        /// counters that scrivirecord keeps. It must be the last record written, or later records
        /// would be missing from the totals. For example, three J records put 000000003 in the last
        /// total.
        /// </summary>
        private void ChiudiFileTelematico(StreamWriter file770)
        {
            recorddati = new StringBuilder("Z");
            recorddati.Append(filler(14));
            // Totals follow the order B, D, E, F, G, H, I, J. totc is counted by scrivirecord but
            // has no slot in this record.
            recorddati.Append(totb.ToString("000000000"));
            recorddati.Append(totd.ToString("000000000"));
            recorddati.Append(tote.ToString("000000000"));
            recorddati.Append(totf.ToString("000000000"));
            recorddati.Append(totg.ToString("000000000"));
            recorddati.Append(toth.ToString("000000000"));
            recorddati.Append(toti.ToString("000000000"));
            recorddati.Append(totj.ToString("000000000"));
            // The trailer also passes through scrivirecord, which pads it and ends it with A. 'Z'
            // matches no counter case, so it is not counted.
            scrivirecord(file770, recorddati);
        }

        /// <summary>
        /// imposta l'intestazione in testa alla nuova pagina nel caso di record J/I
        /// </summary>
        /// <param name="tiporecord"></param>
        /// <param name="cfazienda"></param>
        /// <param name="modulo"></param>
        private void intestarigo(string tiporecord, string cfazienda, int modulo)
        {
            // Replaces recorddati, so anything not yet passed to scrivirecord is lost. The header
            // is 89 characters: 1 for the letter, 16 for the company code, 8 for the module, 4
            // blanks, 16 for the recipient code, 28 blanks and 16 for the InfoGlobali fiscal code.
            recorddati = new StringBuilder();
            recorddati.Append(tiporecord);
            // PadRight only pads, so a code longer than 16 characters is kept whole and shifts
            // every later position.
            recorddati.Append(cfazienda.PadRight(16));
            // The module number is zero-padded to eight digits, so 1 becomes 00000001.
            recorddati.Append(modulo.ToString("00000000"));
            // Four blanks here and 28 further on fill the reserved positions between the coded
            // parts of the header.
            recorddati.Append(filler(4));
            //percipiente cu comprensivo indentificativo estinto se non 0
            if (!string.IsNullOrEmpty(cfpercipiente))
                recorddati.Append(cfpercipiente.PadRight(16));
            else
                recorddati.Append(filler(16));
            recorddati.Append(filler(28));
            //codicefiscaleCAF
            recorddati.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
        }

        private void scrivirecord(StreamWriter file770, StringBuilder record)
        {
            // Each line holds 1897 characters of content plus a closing A, 1898 in all before the
            // line break. PadRight never truncates, so longer content gives a longer line.
            // infofloppy's full check at 1889 leaves room below 1897 for the 24-character fields.
            string rigostampa = record.ToString().PadRight(1897) + "A";
            file770.WriteLine(rigostampa);
            // Counts the record by its first character, the record letter. These counters are the
            // totals that ChiudiFileTelematico prints.
            switch (rigostampa[0])
            {
                case 'B':
                    totb++;
                    break;
                case 'C':
                    totc++;
                    break;
                case 'D':
                    totd++;
                    break;
                case 'E':
                    tote++;
                    break;
                case 'F':
                    totf++;
                    break;
                case 'G':
                    totg++;
                    break;
                case 'H':
                    toth++;
                    break;
                case 'I':
                    toti++;
                    break;
                case 'J':
                    totj++;
                    break;
                // Letters without a counter, such as Z, are written but not counted.
                default:
                    break;
            }

        }

        private string filler(int ncaratteri)
        {
            // Returns ncaratteri spaces; for example, filler(4) gives four blanks.
            return string.Empty.PadLeft(ncaratteri);
        }


        /// <summary>
        /// Formats the field number as three digits and forwards to the string overload. For
        /// example, field 7 becomes 007, so the key for SS row 2 field 7 is SS002007.
        /// </summary>
        private void infofloppy(string quadro, string cfazienda, int pagina, int rigo, int campo, string tipo, object valore)
        {
            infofloppy(quadro, cfazienda, pagina, rigo, campo.ToString("000"), tipo, valore);
        }

        /// <summary>
        /// Appends one field to recorddati: an 8-character key (section, three-digit row, field)
        /// followed by a 16-character value formatted according to tipo. Values that checkvalore
        /// rejects are skipped entirely, key included, so null, empty and zero values leave nothing
        /// in the record.
        /// </summary>
        private void infofloppy(string quadro, string cfazienda, int pagina, int rigo, string campo, string tipo, object valore)
        {

            //note implementazione 11/06/2013
            //vado a  inserire la nuova logica che mi permette di scrivere correttamente tutti i campi compresi gli 
            //anagrafici che superano i 16 caratteri
            //la logica prevede che se ho un campo che supera i 16 e tipo è uguale a an scrivo per 
            //tanti campi nella pagina quanti sono necessari quindi è necessario pre-calcolare 
            //quanto occupa il testo

            //verifico se il valore è di tipo corretto e se è valorizzato


            if (!checkvalore(valore)) return;

            //se il record è pieno lo scrivo e ne intesto uno nuovo dello stesso tipo
            if (recorddati.ToString().Trim().Length + 24 >= 1889)
            {
                // This runs when the trimmed record plus one more 24-character field would reach
                // 1889 characters. The current record is written through the class member file770,
                // and a continuation record with the same letter is opened before the field is
                // appended. A section missing from the switch gets an empty letter.
                if (AnnoRedditi < 2015)
                {
                    scrivirecord(file770, recorddati);
                    string recordH = string.Empty;
                    // Before 2015, SV, ST and SX map to three different letters: D, E and F.
                    switch (quadro)
                    {
                        case "SV":
                            recordH = "D";
                            break;
                        case "ST":
                            recordH = "E";
                            break;
                        case "SX":
                            recordH = "F";
                            break;
                        case "DA":
                        case "DB":
                        case "DC":
                        case "DD":
                        case "DF":
                        case "DN":
                            recordH = "G";
                            break;
                        case "AU":
                            recordH = "H";
                            break;
                        case "SY":
                            recordH = "I";
                            break;
                        case "SS":
                            recordH = "J";
                            break;
                    }
                    // With swFileCU set, the continuation header comes from intestarigocu. That
                    // call needs rigoattuale and progressivoattuale to have values, since Value on
                    // an empty nullable throws InvalidOperationException. Otherwise intestarigo
                    // reuses the page number passed in.
                    if (!swFileCU)
                        intestarigo(recordH, cfazienda, pagina);
                    else
                        intestarigocu(recordH, cfazienda, rigoattuale.Value, progressivoattuale.Value);
                }
                else if (AnnoRedditi >= 2015)
                {
                    scrivirecord(file770, recorddati);
                    string recordH = string.Empty;
                    switch (quadro)
                    {
                        // From 2015, SV, ST and SX all share the D record letter.
                        case "SV":
                        case "ST":
                        case "SX":
                            recordH = "D";
                            break;
                        case "DA":
                        case "DB":
                        case "DC":
                        case "DD":
                        case "DF":
                        case "DN":
                            recordH = "G";
                            break;
                        case "AU":
                            recordH = "H";
                            break;
                        case "SY":
                            recordH = "I";
                            break;
                        case "SS":
                            recordH = "J";
                            break;
                    }
                    // From 2015 the non-CU continuation header is built by intestarigo2016 instead
                    // of intestarigo; the CU branch is the same as before.
                    if (!swFileCU)
                        intestarigo2016(recordH, cfazienda, pagina);
                    else
                        intestarigocu(recordH, cfazienda, rigoattuale.Value, progressivoattuale.Value);
                }
            }

            // The key joins the section, the row as three digits and the field. For example,
            // section SS, row 3, field 009 gives SS003009.
            StringBuilder info = new StringBuilder(quadro + rigo.ToString("000") + campo);
            string valoreinterno = string.Empty;
            switch (tipo)
            {
                case "AN":
                    // AN expects a string; any other type gives null here. Line breaks are removed
                    // and the text uppercased before the split, so piece lengths count the cleaned
                    // text.
                    valoreinterno = valore as string;
                    if (valoreinterno.Contains(Environment.NewLine))
                        valoreinterno = valoreinterno.Replace(Environment.NewLine, "");
                    valoreinterno = valoreinterno.ToUpper();
                    // Text longer than 16 characters is split into 16-character pieces. Each piece
                    // after the first repeats the same key and starts with "+". For example, a
                    // 20-character name gives bridator first 16 characters, then the key again, then
                    // "+" and the remaining 4 characters padded to 16. Each continuation piece
                    // carries 15 characters of text because the "+" takes one position.
                    while (valoreinterno.Length > 16)
                    {
                        info.Append(valoreinterno.Substring(0, 16) + quadro + rigo.ToString("000") + campo);
                        // The + is added before the next length test. For example, a 32-character
                        // text gives three pieces: the first 16 characters, then + and 15, then +
                        // and the last character.
                        valoreinterno = "+" + valoreinterno.Substring(16);
                    }
                    // The last piece is left-aligned in 16 characters; a text of exactly 16
                    // characters is never split.
                    info.Append(valoreinterno.PadRight(16).ToUpper());
                    break;
                case "CB":
                    // CB writes 1 for true and 0 otherwise, right-aligned in 16 characters.
                    // checkvalore does not reject false, so an explicit false still writes 0,
                    // while a null is skipped.
                    if (valore as bool? == true)
                        info.Append(1.ToString().PadLeft(16));
                    else
                        info.Append(0.ToString().PadLeft(16));
                    break;
                case "CB12":
                    // CB12 writes the string as given, right-aligned, without trimming or
                    // uppercasing.
                    valoreinterno = valore as string;
                    info.Append(valoreinterno.PadLeft(16));
                    break;
                case "CN":
                case "CF":
                case "PI":
                    valoreinterno = valore as string;
                    // Codes are trimmed, uppercased and stripped of line breaks, then left-aligned
                    // in 16 characters. Unlike AN text, they are not split into pieces.
                    valoreinterno = valoreinterno.Trim().ToUpper();
                    if (valoreinterno.Contains(Environment.NewLine))
                        valoreinterno = valoreinterno.Replace(Environment.NewLine, "");

                    info.Append(valoreinterno.PadRight(16).ToUpper());
                    break;
                case "DA":
                    // DA writes only the year of a date, right-aligned in 16 characters; for
                    // example, any date in 2014 gives 2014.
                    if (valore is DateTime || valore is DateTime?)
                    {
                        if (valore == null)
                        {
                            info.Append("0000".PadLeft(16));
                        }
                        else
                            info.Append(((DateTime)valore).Year.ToString().PadLeft(16));
                    }
                    // An int is written unchanged, right-aligned.
                    if (valore is int || valore is int?)
                        info.Append(valore.ToString().PadLeft(16));
                    break;
                case "DT":
                case "DN":
                    if (valore is DateTime || valore is DateTime?)
                    {
                        if (valore == null)
                        {
                            info.Append("00000000".PadLeft(16));
                        }
                        else
                        {
                            DateTime dt1 = (DateTime)valore;
                            // Writes the date as ddMMyyyy; for example, 5 March 2014 becomes
                            // 05032014, right-aligned in 16 characters.
                            info.Append((dt1.Day.ToString("00") + dt1.Month.ToString("00") + dt1.Year.ToString()).PadLeft(16));
                        }
                    }
                    break;
                case "D4":
                    if (valore is DateTime || valore is DateTime?)
                    {
                        // D4 writes day and month as ddMM; for example, 5 March gives 0503.
                        DateTime dt5 = (DateTime)valore;
                        info.Append((dt5.Day.ToString("00") + dt5.Month.ToString("00")).PadLeft(16));
                    }
                    if (valore is int? || valore is int)
                    {
                        // An int is written as four digits; for example, 312 becomes 0312.
                        info.Append(((int)valore).ToString("0000").PadLeft(16));
                    }
                    break;
                case "D6":
                    if (valore is DateTime || valore is DateTime?)
                    {
                        DateTime dt6 = (DateTime)valore;
                        // D6 writes the month and four-digit year; for example, March 2014 gives
                        // 032014.
                        info.Append((dt6.Month.ToString("00") + dt6.Year.ToString("0000")).PadLeft(16));
                    }
                    break;
                case "NP":
                case "N1":
                case "N2":
                case "N3":
                case "N5":
                case "N6":
                case "N10":
                case "N11":
                case "NU":
                case "PC":
                case "QU":
                case "VP":
                case "VN":
                    // Numeric types use the value's own ToString, right-aligned. For example, an
                    // int 1250 becomes twelve spaces followed by 1250.
                    info.Append(valore.ToString().PadLeft(16));
                    break;
                case "PN":
                case "PR":
                case "PE":
                    // PN, PR and PE expect a string and left-align it in 16 characters without
                    // trimming or uppercasing.
                    valoreinterno = valore as string;
                    info.Append(valoreinterno.PadRight(16));
                    break;
                default:
                    break;
            }
            // The finished field, or several fields for split AN text, goes onto the current
            // record. The next call's full check measures the result.
            recorddati.Append(info.ToString());
        }

        /// <summary>
        /// Decides whether a value is written. It returns false for null, an empty string, and an
        /// int or decimal equal to zero. Everything else passes, including false, any DateTime and
        /// strings of spaces.
        /// </summary>
        private bool checkvalore(object valore)
        {
            bool swret = true;
            if (valore == null) swret = false;
            if ((valore is string) && string.IsNullOrEmpty(valore.ToString())) swret = false;
            // `is int?` also matches a boxed int, so a zero is caught whichever form the caller
            // passed.
            if (valore is int? && (valore as int? == 0)) swret = false;
            if (valore is int && ((int)valore) == 0) swret = false;
            if (valore is decimal? && (valore as decimal? == 0)) swret = false;
            if (valore is decimal && ((decimal)valore) == 0) swret = false;
            return swret;
        }
    }
}
