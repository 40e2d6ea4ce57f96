/*
 * Builds the D records of the 770 telematic file for one company, along with the module header and
 * closing Z record helpers. FileTelematicoRigoD2019 loads the company's ST, ST2 and SV rows and
 * its SX header, groups the rows by IdEstinto, and splits each group into modules of 12 rows per
 * section. It pads the sections so each module has an ST, ST2 and SV array of the same count, then
 * writes one record per module through infofloppy and scrivirecord. Module numbers run on across
 * groups. The recorddati StringBuilder field is shared state: intestarigo2019 and
 * ChiudiFileTelematico2019 each replace it with a new record, and scrivirecord writes it out.
 * ChiudiFileTelematico2019 reads the totb, totd, toti and totj counters, so it has to come after
 * the data records.
 */
using Controlli;
using Controlli.Finestre;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.Util;
using DichiarazioniAnnuali.VModel;
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using static DichiarazioniAnnuali.Util.Enumerazioni;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        #region funzioni

        /// <summary>
        /// Writes one D record per module for the company's ST/ST2/SV/SX data. The
        /// eventieccezionali parameter is overwritten with 5 once a group with an IdEstinto is
        /// reached. Because the null group sorts first, only that group uses the caller's value.
        /// </summary>
        private void FileTelematicoRigoD2019(Aziende azienda, StreamWriter file770, short? eventieccezionali)
        {
            // These hold the 12-slot modules of the current group. They are replaced with new
            // collections at the start of each group, so they never carry modules from one group
            // into the next.
            ObservableCollection<Quadrost[]> listatotquadrost = new ObservableCollection<Quadrost[]>();
            ObservableCollection<Quadrost2[]> listatotquadrost2 = new ObservableCollection<Quadrost2[]>();
            ObservableCollection<Quadrosv[]> listatotquadrosv = new ObservableCollection<Quadrosv[]>();
            ObservableCollection<Dettagliosx[]> listatotquadrosx = new ObservableCollection<Dettagliosx[]>();

            // The full lists loaded for the company and year. Each group below filters them by
            // IdEstinto.
            ObservableCollection<Quadrost> listaquadrost = new ObservableCollection<Quadrost>();
            ObservableCollection<Quadrost2> listaquadrost2 = new ObservableCollection<Quadrost2>();
            ObservableCollection<Quadrosv> listaquadrosv = new ObservableCollection<Quadrosv>();

            // SX is loaded once per company. When the provider returns null, no SX fields are
            // written anywhere below.
            Testatasx quadrosx = provider.GetQuadroSX(azienda.Id, AnnoRedditi);
            StringaStampa = "Caricamento dati quadro ST/SV/SX..." + azienda.RagionprineVane;
            listaquadrost = provider.GetElencoST(azienda.Id, AnnoRedditi);
            listaquadrost2 = provider.GetElencoST2(azienda.Id, AnnoRedditi);
            listaquadrosv = provider.GetElencoSV(azienda.Id, this.annoredditi);
            // The group keys come from the IdEstinto values of the ST rows, and then of the ST2
            // rows. SV rows only take part in a group whose key appears in ST or ST2.
            ObservableCollection<int?> estinti = new ObservableCollection<int?>(listaquadrost.Select(x => x.IdEstinto).Distinct());
            // The Contains check keeps the merged key list distinct, so a key found in both ST and
            // ST2 forms one group.
            foreach (int? idestinto in listaquadrost2.Select(x => x.IdEstinto).Distinct())
            {
                if (!estinti.Contains(idestinto)) estinti.Add(idestinto);
            }
            // Counts the modules already written by earlier groups, so module numbers continue
            // across groups instead of restarting at 1.
            int progressivo = 0;
            // OrderBy on int? puts null first. The company's own rows (no IdEstinto) are therefore
            // written before any estinto group, for example keys {7, null, 3} run as null, 3, 7.
            List<int?> listordinata = estinti.OrderBy(x => x).ToList();
            foreach (int? idestinto in listordinata)
            {
                // Slot index inside the array being filled. It goes from 0 to 11 and is reset to 0
                // for the ST2 and SV passes.
                int cont = 0;
                // Equality on int? also matches null to null, so the null group collects exactly
                // the rows without an IdEstinto.
                ObservableCollection<Quadrost> listatst = new ObservableCollection<Quadrost>(listaquadrost.Where(x => x.IdEstinto == idestinto));
                ObservableCollection<Quadrost2> listatst2 = new ObservableCollection<Quadrost2>(listaquadrost2.Where(x => x.IdEstinto == idestinto));
                ObservableCollection<Quadrosv> listatsv = new ObservableCollection<Quadrosv>(listaquadrosv.Where(x => x.IdEstinto == idestinto));
                listatotquadrost = new ObservableCollection<Quadrost[]>();
                listatotquadrost2 = new ObservableCollection<Quadrost2[]>();
                listatotquadrosv = new ObservableCollection<Quadrosv[]>();

                // The ST2 and SV arrays are allocated just before their own chunking passes, so
                // each pass starts from an empty 12-slot array.
                Quadrost[] quadrostlinea = new Quadrost[12];
                Quadrost2[] quadrost2linea;
                Quadrosv[] quadrosvlinea;
                // Splits the rows into arrays of 12. A full array is pushed when bridator twelfth slot
                // is filled and a fresh one is started. The array still open is pushed after the
                // loop, even when it is empty. That means a group always has at least one module,
                // and exactly 12 rows give two modules, the second all blank.
                for (int i = 0; i < listatst.Count; i++)
                {
                    quadrostlinea[cont] = listatst[i];
                    if (cont == 11)
                    {
                        listatotquadrost.Add((Quadrost[])quadrostlinea);
                        quadrostlinea = new Quadrost[12];
                        cont = 0;
                    }
                    else cont++;
                }
                // The array is added before it is padded. The list holds the same reference, so
                // the blank objects written below still end up in the stored module, and no slot
                // stays null for the write loops to read.
                listatotquadrost.Add((Quadrost[])quadrostlinea);
                while (cont < 12)
                {
                    quadrostlinea[cont] = new Quadrost();
                    cont++;
                }
                // ST2 rows are chunked the same way as ST. cont is reset so the first ST2 row
                // lands in slot 0.
                cont = 0;
                quadrost2linea = new Quadrost2[12];
                for (int i = 0; i < listatst2.Count; i++)
                {
                    quadrost2linea[cont] = listatst2[i];
                    if (cont == 11)
                    {
                        listatotquadrost2.Add((Quadrost2[])quadrost2linea);
                        quadrost2linea = new Quadrost2[12];
                        cont = 0;
                    }
                    else cont++;
                }
                listatotquadrost2.Add((Quadrost2[])quadrost2linea);
                while (cont < 12)
                {
                    quadrost2linea[cont] = new Quadrost2();
                    cont++;
                }
                // SV rows are chunked the same way. A group with no SV rows still gets one SV
                // module made of 12 blank entries.
                cont = 0;
                quadrosvlinea = new Quadrosv[12];
                for (int i = 0; i < listatsv.Count; i++)
                {
                    quadrosvlinea[cont] = listatsv[i];
                    if (cont == 11)
                    {
                        listatotquadrosv.Add((Quadrosv[])quadrosvlinea);
                        quadrosvlinea = new Quadrosv[12];
                        cont = 0;
                    }
                    else cont++;
                }
                listatotquadrosv.Add((Quadrosv[])quadrosvlinea);
                while (cont < 12)
                {
                    quadrosvlinea[cont] = new Quadrosv();
                    cont++;
                }

                // The next four loops make the ST, ST2 and SV module counts equal, because the
                // write loop indexes all three with the same k. Example: ST 15 rows (2 modules),
                // ST2 3 rows (1), SV 30 rows (3). ST2 is padded to 2, then SV exceeds ST, so the
                // last loop adds one ST and one ST2 module, giving 3 each.
                while (listatotquadrost.Count > listatotquadrost2.Count)
                {
                    int progrsesivo = listatotquadrost2.Count + 1;
                    quadrost2linea = new Quadrost2[12];
                    listatotquadrost2.Add( (Quadrost2[])quadrost2linea);
                    for (int i = 0; i < 12; i++)
                    {
                        quadrost2linea[i] = new Quadrost2();
                    }
                }
                while (listatotquadrost2.Count > listatotquadrost.Count)
                {
                    int progrsesivo = listatotquadrost.Count + 1;
                    quadrostlinea = new Quadrost[12];
                    listatotquadrost.Add((Quadrost[])quadrostlinea);
                    for (int i = 0; i < 12; i++)
                    {
                        quadrostlinea[i] = new Quadrost();
                    }
                }
                while (listatotquadrost.Count > listatotquadrosv.Count)
                {
                    int progrsesivo = listatotquadrosv.Count + 1;
                    quadrosvlinea = new Quadrosv[12];
                    listatotquadrosv.Add( (Quadrosv[])quadrosvlinea);
                    for (int i = 0; i < 12; i++)
                    {
                        quadrosvlinea[i] = new Quadrosv();
                    }
                }
                // ST and ST2 grow together here so that the equality set by the first two loops
                // still holds after matching SV.
                while (listatotquadrosv.Count > listatotquadrost.Count)
                {
                    int progrsesivo = listatotquadrost.Count + 1;
                    quadrostlinea = new Quadrost[12];
                    quadrost2linea = new Quadrost2[12];
                    listatotquadrost.Add((Quadrost[])quadrostlinea);
                    listatotquadrost2.Add((Quadrost2[])quadrost2linea);
                    for (int i = 0; i < 12; i++)
                    {
                        quadrostlinea[i] = new Quadrost();
                        quadrost2linea[i] = new Quadrost2();
                    }
                }
                // Each module k becomes one record. It gets a header, ST fields, ST2 fields, SV
                // fields and, for the first module of the company's own group, SX fields, and is
                // then written out.
                for (int k = 0; k < listatotquadrost.Count; k++)
                {

                    // The module number is k + progressivo + 1. If the first group had 2 modules,
                    // the next group's modules are numbered 3, 4 and so on.
                    intestarigo2016("D", azienda.CodiceFiscale, k + progressivo + 1); 
                    Quadrost rigostingolo;
                    Quadrost2 rigost2singolo;
                    Quadrosv rigosvsingolo;
                    string cfestinto = string.Empty;
                    // An estinto group looks up its tax code once per module. Setting
                    // eventieccezionali to 5 affects this module and every later one, because the
                    // parameter is not restored.
                    if (idestinto.HasValue)
                    {
                        cfestinto = provider.GetCodiceFiscaleEstinto(idestinto);
                        eventieccezionali = (short)5;
                    }
                    // Row 1 of ST gets the estinto's tax code and the event code only when a tax
                    // code was found. For the company's own group these two fields are left
                    // unwritten.
                    if (!string.IsNullOrEmpty(cfestinto))
                    {
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, 1, 1, "CF", cfestinto);
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, 1, 2, "N1", eventieccezionali);
                    }
                    // ST rows go to form rows 2 to 13, one per slot, with columns chosen per
                    // field.
                    for (int i = 0; i < 12; i++)
                    {
                        rigostingolo = listatotquadrost[k][i];
                        // The first entry with MeseRiferimento 0 ends the section. This is how the
                        // blank padding entries are kept out of the record.
                        if (rigostingolo.MeseRiferimento == 0) break;
                        // Month and year are joined as MMYYYY, so month 3 of 2019 gives "032019".
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 1, "N6", rigostingolo.MeseRiferimento.ToString("00") + rigostingolo.AnnoRiferimento.ToString("0000"));
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 2, "VP", rigostingolo.RitenuteOperate);
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 6, "VP", rigostingolo.CreditiUtilizzati);
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 7, "VP", rigostingolo.ImportoVersato);
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 8, "VP", rigostingolo.Interessi);
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 9, "CB", rigostingolo.swRavvedimento);
                        // For estinto groups a "K" is appended to Note on the loaded object
                        // itself. Null becomes "K" and "A" becomes "AK", and the changed value
                        // stays on that object after this method.
                        if (idestinto.HasValue) rigostingolo.Note = rigostingolo.Note == null ? "K" : rigostingolo.Note + "K";
                        // The Note column is written only when Note is non-empty. Other columns
                        // are passed to infofloppy even when empty.
                        if (!string.IsNullOrEmpty(rigostingolo.Note)) infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 10, "AN", rigostingolo.Note);
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 11, "AN",rigostingolo.CodiceTributo);
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 14, "DT", rigostingolo.DataVersamento);
                    }
                    // ST2 rows fill form rows 14 to 25, which follow the 12 ST rows. Same break
                    // and Note handling as ST, plus the CodiceRegione column.
                    for (int i = 0; i < 12; i++)
                    {
                        rigost2singolo = listatotquadrost2[k][i];
                        if (rigost2singolo.MeseRiferimento == 0) break;
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 14, 1, "N6", rigost2singolo.MeseRiferimento.ToString("00") + rigost2singolo.AnnoRiferimento.ToString("0000"));
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 14, 2, "VP", rigost2singolo.TrattenuteEffettutate);
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 14, 6, "VP", rigost2singolo.CreditiScomputo);
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 14, 7, "VP", rigost2singolo.ImportoVersato);
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 14, 8, "VP", rigost2singolo.Interessi);
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 14, 9, "CB", rigost2singolo.swRavvedimento);
                        if (idestinto.HasValue) rigost2singolo.Note = rigost2singolo.Note == null ? "K" : rigost2singolo.Note + "K";
                        if (!string.IsNullOrEmpty(rigost2singolo.Note)) infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 14, 10, "AN", rigost2singolo.Note);
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 14, 11, "AN", rigost2singolo.CodiceTributo);
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 14, 13, "N2", rigost2singolo.CodiceRegione);
                        infofloppy("ST", azienda.CodiceFiscale, k + progressivo + 1, i + 14, 14, "DT", rigost2singolo.DataVersamento);
                    }

                    // Unlike ST, the SV estinto header is written only when the module's first SV
                    // slot holds real data. A module made of padding alone gets no SV header.
                    rigosvsingolo = listatotquadrosv[k][0];
                    if (!string.IsNullOrEmpty(cfestinto) && rigosvsingolo.MeseRiferimento != 0)
                    {
                        infofloppy("SV", azienda.CodiceFiscale, k + progressivo + 1, 1, 1, "CF", cfestinto);
                        infofloppy("SV", azienda.CodiceFiscale, k + progressivo + 1, 1, 2, "N1", eventieccezionali);
                    }
                    // SV rows use form rows 2 to 13 of the SV section, with the same layout as ST
                    // apart from the source fields.
                    for (int i = 0; i < 12; i++)
                    {
                        rigosvsingolo = listatotquadrosv[k][i];
                        if (rigosvsingolo.MeseRiferimento == 0) break;
                        infofloppy("SV", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 1, "N6", rigosvsingolo.MeseRiferimento.ToString("00") + rigosvsingolo.AnnoRiferimento.ToString("0000"));
                        infofloppy("SV", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 2, "VP", rigosvsingolo.TrattenuteEffettutate);
                        infofloppy("SV", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 6, "VP", rigosvsingolo.CreditiScomputo);
                        infofloppy("SV", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 7, "VP", rigosvsingolo.ImportoVersato);
                        infofloppy("SV", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 8, "VP", rigosvsingolo.Interessi);
                        infofloppy("SV", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 9, "CB", rigosvsingolo.swRavvedimento);
                        if (idestinto.HasValue) rigosvsingolo.Note = rigosvsingolo.Note == null ? "K" : rigosvsingolo.Note + "K";
                        if (!string.IsNullOrEmpty(rigosvsingolo.Note)) infofloppy("SV", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 10, "AN", rigosvsingolo.Note);
                        infofloppy("SV", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 11, "AN", rigosvsingolo.CodiceTributo);
                        infofloppy("SV", azienda.CodiceFiscale, k + progressivo + 1, i + 2, 14, "DT", rigosvsingolo.DataVersamento);
                    }
                    // SX data belongs to the company itself, so it is skipped for every estinto
                    // group. Within the company's group it is written only on the first module (k
                    // == 0).
                    if (quadrosx!=null && !idestinto.HasValue)
                    {
                        if (k == 0)
                        {
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 1, 1, "VP", quadrosx.SX001001);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 1, 2, "VP", quadrosx.SX001002);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 1, 3, "VP", quadrosx.SX001003);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 1, 4, "VP", quadrosx.SX001004);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 1, 5, "VP", quadrosx.SX001005);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 2, 1, "VP", quadrosx.SX002001);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 2, 2, "VP", quadrosx.SX002002);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 3, 1, "VP", quadrosx.SX003001);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 3, 2, "VP", quadrosx.SX003002);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 3, 3, "VP", quadrosx.SX003003);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 3, 4, "VP", quadrosx.SX003004);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 3, 5, "VP", quadrosx.SX003005);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 4, 1, "VP", quadrosx.SX004001);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 4, 2, "VP", quadrosx.SX004002);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 4, 3, "VP", quadrosx.SX004003);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 4, 4, "VP", quadrosx.SX004004);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 4, 5, "VP", quadrosx.SX004005);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 4, 6, "VP", quadrosx.SX004006);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 31, 1, "CB", quadrosx.SX031001);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 31, 2, "CB", quadrosx.SX031002);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 31, 3, "CB", quadrosx.SX031003);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 32, 1, "VP", quadrosx.SX032001);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 32, 2, "VP", quadrosx.SX032002);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 33, 1, "VP", quadrosx.SX033001);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 33, 2, "VP", quadrosx.SX033002);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 35, 1, "VP", quadrosx.SX035001);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 35, 2, "VP", quadrosx.SX035002);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 35, 3, "VP", quadrosx.SX035003);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 37, 1, "VP", quadrosx.SX037001);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 37, 2, "VP", quadrosx.SX037002);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 37, 3, "VP", quadrosx.SX037003);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 37, 4, "VP", quadrosx.SX037004);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 37, 6, "VP", quadrosx.SX037006);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 47, 1, "VP", quadrosx.SX047001);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 47, 2, "VP", quadrosx.SX047002);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 47, 3, "VP", quadrosx.SX047003);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 47, 4, "VP", quadrosx.SX047004);
                            infofloppy("SX", azienda.CodiceFiscale, k + progressivo + 1, 47, 5, "VP", quadrosx.SX047005);
                          }
                    }

                    // Writes the shared recorddati built up for this module. This happens once per
                    // module, after all the infofloppy calls for it.
                    scrivirecord(file770, recorddati);
                }
                // The group's module count is carried forward. After equalizing, ST's count equals
                // ST2's and SV's, so it stands for all three.
                progressivo = progressivo + listatotquadrost.Count;
            }
        }

        /// <summary>
        /// Starts a new record in the shared recorddati field. The header is: record type, company
        /// tax code, 8-digit module number, three filler blocks, and the tax code from InfoGlobali.
        /// Any earlier contents of recorddati are dropped.
        /// </summary>
        private void intestarigo2019(string tiporecord, string cfazienda, int modulo)
        {
            recorddati = new StringBuilder();
            recorddati.Append(tiporecord);
            // PadRight only widens the value. A tax code longer than 16 characters is kept whole
            // and pushes every later field to the right.
            recorddati.Append(cfazienda.PadRight(16));
            // The module number is zero-padded to 8 digits, so 3 gives "00000003". Values of
            // 100,000,000 or more take more than 8 characters.
            recorddati.Append(modulo.ToString("00000000"));
            recorddati.Append(filler(4));
            recorddati.Append(filler(24));
            recorddati.Append(filler(20));
            // InfoGlobali.CodiceFiscaleZENRELOR closes the header, padded to 16 the same way as
            // the company's code.
            recorddati.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));

        }

        /// <summary>
        /// Writes the closing "Z" record with the counters totb, totd, toti and totj as 9-digit
        /// fields. The fixed zero field between totd and toti keeps the field positions. A counter
        /// above 999,999,999 would widen bridator field. This must run after every data record has been
        /// written, because the totals are read here and not updated.
        /// </summary>
        private void ChiudiFileTelematico2019(StreamWriter file770)
        {
            // The closing record is built in a new StringBuilder, which replaces whatever the last
            // data record left in recorddati.
            recorddati = new StringBuilder("Z");
            recorddati.Append(filler(14));
            // Each counter is zero-padded to 9 digits, so a totb of 42 is written as "000000042".
            recorddati.Append(totb.ToString("000000000"));
            recorddati.Append(totd.ToString("000000000"));
            recorddati.Append("000000000");
            recorddati.Append(toti.ToString("000000000"));
            recorddati.Append(totj.ToString("000000000"));
            // Written through the same scrivirecord as the data records, so the Z record ends up
            // as the last record in file770.
            scrivirecord(file770, recorddati);
        }
        #endregion
    }
}
