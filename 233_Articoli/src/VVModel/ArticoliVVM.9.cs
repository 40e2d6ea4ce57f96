/*
 * Handles the article view model's page navigation and its two article imports: one copies
 * articles from another company, the other reads articles from an Excel sheet. Before showing the
 * stock card or the net price list page, the matching setup method fills that page's data. The
 * Excel import first clears every Import* property, lets WPFArticoliImportFile fill them through
 * this view model, then reads the sheet row by row from ImportPrimaRiga. Each accepted row either
 * updates a matching article or creates a new one, and is saved through provider. Units of measure
 * and goods groups missing from the in-memory lists are created during the import and added, so
 * later rows reuse them.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using GestioneAnagrafica.Model;
using System.Linq;
using System.Windows.Input;
using Articoli.DataAccess;
using Articoli.Model;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.DataAccess;
using Articolo = Articoli.Model.Articoli;
using Articoliunitamisure = Articoli.Model.Articoliunitamisure;
using ListaArticoli = Articoli.Model.ListaArticoli;

namespace Articoli.VVModel
{
    public partial class ArticoliVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Sets the stock parameters to their defaults, computes the article card and only then
        /// switches to UCArticoliScheda, so the page opens on computed values.
        /// DGMagazzino.AnnoUltimaChiusura must have a value, because .Value is read directly.
        /// </summary>
        void RichiamoScehda()
        {
            // The period starts in the year after the last closed one: if the last closure is year
            // N, GiacenzaEsercizio is N+1 and GiacenzaDataFine below is 31 December of N+1.
            GiacenzaEsercizio = DGMagazzino.AnnoUltimaChiusura.Value + 1;
            GiacenzaSezionale = 1;
            // Reset to null first, so GiacenzaIdDeposito stays null when no deposit in
            // ListaDepositi is flagged as the main one.
            GiacenzaIdDeposito = null;
            if (ListaDepositi.FirstOrDefault(x => x.swDepositoPrincipale == true) != null)
                GiacenzaIdDeposito = ListaDepositi.FirstOrDefault(x => x.swDepositoPrincipale == true).Id;
            GiacenzaDataFine = new DateTime(DGMagazzino.AnnoUltimaChiusura.Value + 1, 12, 31);
            GiacenzaIncremento = null;
            GiorniCoperturaFabbisogno = 0;
            GiorniRiapprovvigionamento = 0;
            CostoUnitarioOrdine = 0;

            CostoUnitarioOrdine = 0;

            // Runs after every Giacenza*, coverage and cost value above is set, so the calculation
            // sees the defaults and not values left from an earlier card.
            CalcoloSchedaArticolo();

            InfoPage.CambiaPage<UCArticoliScheda>(ListaUC, this);
        }

        /// <summary>
        /// Loads the price lists for ItemCorrente before switching to UCArticoliListini.
        /// ItemCorrente must not be null, since its Id is read directly.
        /// </summary>
        void RichiamoListiniNetti()
        {
            ElencoListini = LeggiListino(ItemCorrente.Id);

            InfoPage.CambiaPage<UCArticoliListini>(ListaUC, this);
        }

        /// <summary>
        /// Uses the first company in ListaAziende as the default source; First throws if the list
        /// is empty. The WPFArticoliImporta dialog can change AziendaDaImportare through this view
        /// model. The import then runs with whatever company is set when the dialog closes, and the
        /// article list is reloaded by code.
        /// </summary>
        internal void ImportazioneArticoli()
        {
            AziendaDaImportare = ListaAziende.First();
            WPFArticoliImporta o = new WPFArticoliImporta(this);
            o.ShowDialog();
            Mouse.OverrideCursor = Cursors.Wait;
            // Runs whatever way the dialog was closed; no dialog result is checked here.
            provider.ArticoliImporta(AziendaDaImportare.Id);
            CaricaArticoli(TipoRicercaAnagrafica.Codice);
            MessageBox.Show("Acquisizione terminata!");
        }

        /// <summary>
        /// Excel import. Every mapping is reset at the start of each call, so one run's column
        /// letters never carry over to the next. A column property holds a sheet column letter, or
        /// an empty string when that column is not mapped.
        /// </summary>
        internal void ImportazioneFileArticoli()
        {
            ImportPrimaRiga = 1;
            ImportColonnaCodice = string.Empty;
            ImportColonnaProduttore = string.Empty;
            ImportIdProduttore = 0;
            ImportColonnaDescrizione = string.Empty;
            ImportColonnaDescrizioneAnalitica = string.Empty;
            ImportColonnaRegistratoreCassa = string.Empty;
            ImportColonnaNote = string.Empty;
            ImportColonnaUM = string.Empty;
            ImportIdUnitaMisura = 0;
            // Default unit for rows when no unit column is mapped: the unit flagged swDefault, or
            // 0 if there is none. A value of 0 later leaves the article's unit unchanged.
            if (ListaUnitaMisure.FirstOrDefault(x => x.swDefault == true) != null)
                ImportIdUnitaMisura = ListaUnitaMisure.FirstOrDefault(x => x.swDefault == true).Id;
            ImportColonnaCodiva = string.Empty;
            // Default VAT code for rows without a VAT column or with an empty VAT cell; it falls
            // back to "22" when the warehouse settings give none.
            if (DGMagazzino.CodiceIvaArticoli != null)
                ImportCodiceIva = DGMagazzino.CodiceIvaArticoli;
            else
                ImportCodiceIva = "22";
            ImportColonnaBarcode = string.Empty;
            ImportColonnaGrumer = string.Empty;
            ImportColonnaPezziConf = string.Empty;
            ImportColonnaPrezzoAcquisto = string.Empty;
            ImportColonnaPrezzoVendita = string.Empty;
            ImportswIvati = false;
            ImportswCalcoloIvati = false;
            ImportColonnaEsclusione1 = string.Empty;
            ImportEsclusione1 = string.Empty;
            ImportColonnaEsclusione2 = string.Empty;
            ImportEsclusione2 = string.Empty;
            ImportPercorsoFile = string.Empty;
            ImportNomeFoglio = "Foglio1";
            WPFArticoliImportFile finestra = new WPFArticoliImportFile(this);
            // The dialog writes its choices back into the Import* properties of this view model,
            // and the checks below read them after it closes.
            finestra.ShowDialog();
            // A first row of 0 would build addresses such as "A0", so it is raised to 1.
            if (ImportPrimaRiga == 0)
                ImportPrimaRiga = 1;
            // The import only runs when both a code column and a file path are set; otherwise it
            // returns before the workbook is opened.
            if (string.IsNullOrEmpty(ImportColonnaCodice))
                return;
            if (string.IsNullOrEmpty(ImportPercorsoFile))
                return;
            Mouse.OverrideCursor = Cursors.Wait;
            // When ImportNomeFoglio is set, the FunzioniExcel instance is switched to that sheet
            // before any cell is read.
            FunzioniExcel exc = new FunzioniExcel(ImportPercorsoFile);
            if (!string.IsNullOrEmpty(ImportNomeFoglio))
                exc.CambiaFoglio(ImportNomeFoglio);
            // Separators: "X" splits pack-size text such as "12X1", and "%" strips the sign from
            // VAT text such as "22%".
            string[] separatore = new string[] { "X" };
            string[] separatoreiva = new string[] { "%" };
            bool swok = true;
            object objcella;
            // ciclo is the current sheet row. Each cell address is a column letter plus this
            // number, for example column "B" on row 5 gives "B5".
            int ciclo = ImportPrimaRiga;
            string codice = string.Empty;
            int? idproduttore = null;
            string descrizione = string.Empty;
            string registratorecassa = string.Empty;
            string descrizioneanalitica = string.Empty;
            string descrizioneaggiuntiva = string.Empty;
            int? idunitamisura = null;
            string codiceiva = null;
            string barcode = null;
            string grumer = null;
            int? idgrumer = null;
            int conf = 0;
            decimal prezzoacq = 0;
            decimal prezzovend = 0;
            // Counter used to generate codes 1, 2, 3… for rows with an empty code cell, only when
            // the licence is "859".
            int ultimoc = 0;
            while (true)
            {
                // All per-row values are cleared here, so nothing read from one row can leak into
                // the next row's article.
                swok = true;
                codice = string.Empty;
                idproduttore = null;
                descrizione = string.Empty;
                registratorecassa = string.Empty;
                descrizioneanalitica = string.Empty;
                descrizioneaggiuntiva = string.Empty;
                idunitamisura = null;
                codiceiva = null;
                barcode = null;
                grumer = null;
                idgrumer = null;
                conf = 0;
                prezzoacq = 0;
                prezzovend = 0;
                if (!string.IsNullOrEmpty(ImportColonnaDescrizione))
                {
                    objcella = exc.LeggiCella(ImportColonnaDescrizione.Trim() + ciclo.ToString());
                    if (objcella!=null)
                        descrizione = objcella.ToString().TrimEnd();
                }
                if (!string.IsNullOrEmpty(ImportColonnaDescrizioneAnalitica))
                {
                    objcella = exc.LeggiCella(ImportColonnaDescrizioneAnalitica.Trim() + ciclo.ToString());
                    if (objcella != null)
                        descrizioneanalitica = objcella.ToString().TrimEnd();
                }
                // The code cell decides where the data ends: the first row with an empty code cell
                // ends the loop, unless the licence is "859", where a generated code is used
                // instead.
                objcella = exc.LeggiCella(ImportColonnaCodice.Trim() + ciclo.ToString());
                if (objcella == null && InfoGlobali.LicenzaUso == "859")
                {
                    ultimoc++;
                    codice = ultimoc.ToString();
                    objcella = codice;
                }
                if (objcella == null)
                {
                    break;
                }
                // A row with neither a description nor an analytic description also ends the
                // import, even if rows below it still have data.
                if (string.IsNullOrEmpty(descrizione) && string.IsNullOrEmpty(descrizioneanalitica))
                {
                    break;
                }
                codice = objcella.ToString().TrimEnd();
                // Exclusion filters: when the cell in the exclusion column equals the exclusion
                // text exactly (case and spaces included), swok turns false. The row is skipped,
                // but ciclo still advances, so reading goes on with the next row.
                if (!string.IsNullOrEmpty(ImportColonnaEsclusione1) && !string.IsNullOrEmpty(ImportEsclusione1))
                {
                    objcella = exc.LeggiCella(ImportColonnaEsclusione1.Trim() + ciclo.ToString());
                    if (objcella!=null && objcella.ToString() == ImportEsclusione1)
                        swok = false;
                }
                if (!string.IsNullOrEmpty(ImportColonnaEsclusione2) && !string.IsNullOrEmpty(ImportEsclusione2))
                {
                    objcella = exc.LeggiCella(ImportColonnaEsclusione2.Trim() + ciclo.ToString().TrimEnd());
                    if (objcella != null && objcella.ToString() == ImportEsclusione2)
                        swok = false;
                }
                if (swok)
                {
                    if (!string.IsNullOrEmpty(ImportColonnaProduttore))
                    {
                        objcella = exc.LeggiCella(ImportColonnaProduttore.Trim() + ciclo.ToString());
                        // The producer cell must be filled and bridator code must exist in
                        // ListaProduttori; otherwise this throws and the whole import stops.
                        string produttore = objcella.ToString().TrimEnd();
                        idproduttore = ListaProduttori.First(x => x.Codice == produttore).Id;
                    }
                    else
                    {
                        // With no producer column, the producer chosen in the dialog applies to
                        // every row; zero or null means no producer.
                        if (!ImportIdProduttore.IsNullOrZero())
                            idproduttore = ImportIdProduttore;
                    }
                    if (!string.IsNullOrEmpty(ImportColonnaRegistratoreCassa))
                    {
                        objcella = exc.LeggiCella(ImportColonnaRegistratoreCassa.Trim() + ciclo.ToString());
                        // A mapped register-description or notes column expects a filled cell,
                        // since ToString is called on the cell without a null check.
                        registratorecassa = objcella.ToString().TrimEnd();
                    }
                    if (!string.IsNullOrEmpty(ImportColonnaNote))
                    {
                        objcella = exc.LeggiCella(ImportColonnaNote.Trim() + ciclo.ToString());
                        descrizioneaggiuntiva = objcella.ToString().TrimEnd();
                    }
                    // Unit column: an empty cell counts as "PZ". A code not found in
                    // ListaUnitaMisure becomes a new unit of type PEZZI with one measure, which is
                    // saved and then added to the list, so later rows with the same code find it.
                    if (!string.IsNullOrEmpty(ImportColonnaUM))
                    {
                        string codiceum = string.Empty;
                        objcella = exc.LeggiCella(ImportColonnaUM.Trim() + ciclo.ToString());
                        if (objcella != null)
                            codiceum = objcella.ToString().TrimEnd();
                        else
                            codiceum = "PZ";
                        if (ListaUnitaMisure.FirstOrDefault(x => x.Codice == codiceum) != null)
                            idunitamisura = ListaUnitaMisure.FirstOrDefault(x => x.Codice == codiceum).Id;
                        else
                        {
                            Unitamisure nuovaum = new Unitamisure();
                            nuovaum.Codice = codiceum;
                            nuovaum.Descrizione = codiceum;
                            nuovaum.TipoMisura = "PEZZI";
                            nuovaum.NumeroMisure = 1;
                            provider.AggiornaUm(nuovaum);
                            ListaUnitaMisure.Add(nuovaum);
                            // Takes the Id from the unit object after provider.AggiornaUm has run
                            // on it.
                            idunitamisura = nuovaum.Id;
                        }
                    }
                    else
                    {
                        idunitamisura = ImportIdUnitaMisura;
                    }
                    // When the licence is "909" and the row has an analytic description, the unit
                    // is set to null, and the assignment further down then leaves the article's
                    // unit unchanged.
                    if (!string.IsNullOrEmpty(descrizioneanalitica) && InfoGlobali.LicenzaUso == "909")
                        idunitamisura = null;
                    if (!string.IsNullOrEmpty(ImportColonnaBarcode))
                    {
                        objcella = exc.LeggiCella(ImportColonnaBarcode.Trim() + ciclo.ToString());
                        if (objcella != null)
                            barcode = objcella.ToString().TrimEnd();
                    }
                    // Goods group lookup is by Sigla first. When the licence is "859", an
                    // unmatched value is compared with group descriptions, trimmed and
                    // upper-cased. For other licences, an unmatched value creates a new group.
                    if (!string.IsNullOrEmpty(ImportColonnaGrumer))
                    {
                        objcella = exc.LeggiCella(ImportColonnaGrumer.Trim() + ciclo.ToString());
                        grumer = objcella.ToString().TrimEnd();
                        if (ListaGruppiMerceologici.FirstOrDefault(x => x.Sigla == grumer) == null)
                        {
                            if (InfoGlobali.LicenzaUso == "859")
                            {
                                if (ListaGruppiMerceologici.FirstOrDefault(x => x.Descrizione.Trim().ToUpper() == grumer.Trim().ToUpper()) != null)
                                {
                                    idgrumer = ListaGruppiMerceologici.FirstOrDefault(x => x.Descrizione.Trim().ToUpper() == grumer.Trim().ToUpper()).Id;
                                }
                            }
                            if (idgrumer.IsNullOrZero() && InfoGlobali.LicenzaUso != "859")
                            {
                                GruppiMerceologici nuovogruppo = new GruppiMerceologici();
                                nuovogruppo.Sigla = grumer;
                                nuovogruppo.Descrizione = grumer;
                                provider.AggiornaGrumer(nuovogruppo);
                                // The group list is reloaded from ArchiviProvider after the save,
                                // so later rows match the new group by Sigla.
                                ListaGruppiMerceologici = ArchiviProvider.GetGruppiMerceologici();
                                idgrumer = nuovogruppo.Id;
                            }
                            else
                            {
                                // When the licence is "859", a group that matches neither Sigla
                                // nor description shows a message, and break ends the whole import
                                // at this row.
                                if (idgrumer.IsNullOrZero())
                                {
                                    MessageBox.Show("gruppo " + grumer);
                                    break;
                                }
                            }
                        }
                        else
                        {
                            idgrumer = ListaGruppiMerceologici.First(x => x.Sigla == grumer).Id;
                        }
                    }
                    if (InfoGlobali.LicenzaUso=="859")
                    {
                        // For this licence the VAT code comes from the group Id, not from a
                        // column. Groups 40 and 46 keep no code, and any other group only shows a
                        // message and leaves the code null, so the item keeps bridator previous VAT.
                        switch (idgrumer)
                        {
                            case 40:
                                break;
                            case 46:
                                break;
                            case 47:
                                codiceiva = "10";
                                break;
                            case 38:
                                codiceiva = "22";
                                break;
                            case 37:
                                codiceiva = "22";
                                break;
                            case 48:
                                codiceiva = "10";
                                break;
                            case 39:
                                codiceiva = "22";
                                break;
                            case 53:
                                codiceiva = "22";
                                break;
                            case 45:
                                codiceiva = "22";
                                break;
                            case 49:
                                codiceiva = "04";
                                break;
                            case 51:
                                codiceiva = "10";
                                break;
                            case 54:
                                codiceiva = "22";
                                break;
                            case 50:
                                codiceiva = "10";
                                break;
                            case 52:
                                codiceiva = "10";
                                break;
                            case 15:
                                codiceiva = "22";
                                break;
                            case 43:
                                codiceiva = "22";
                                break;
                            case 44:
                                codiceiva = "22";
                                break;
                            case 42:
                                codiceiva = "22";
                                break;
                            case 41:
                                codiceiva = "22";
                                break;
                            default:
                                MessageBox.Show("Gruppo merce " + descrizione);
                                break;
                        }
                    }
                    else
                    {
                        // VAT text is cut at "%" and turned into a number; values below 1 are
                        // treated as fractions and multiplied by 100. For example "22%" gives
                        // "22", while 0.04 becomes 4 and is formatted "04" by the two-digit
                        // format.
                        if (!string.IsNullOrEmpty(ImportColonnaCodiva))
                        {
                            objcella = exc.LeggiCella(ImportColonnaCodiva.Trim() + ciclo.ToString());
                            if (objcella != null)
                            {
                                string codiceiva1 = objcella.ToString().Trim();
                                string[] splittext1 = codiceiva1.Split(separatoreiva, StringSplitOptions.None);
                                decimal scorporo = System.Convert.ToDecimal(splittext1[0].ToString());
                                if (scorporo < 1)
                                    scorporo *= 100;
                                codiceiva = scorporo.Arrotonda(0).ToString("00").TrimEnd();
                            }
                            else
                            {
                                codiceiva = ImportCodiceIva;
                            }
                        }
                        else
                        {
                            codiceiva = ImportCodiceIva;
                        }
                    }
                    // The pack size is the part before "X", and it is used only when every
                    // character is a digit. For example "12X1" gives 12, while "6 PZ" fails the
                    // check and conf stays 0, so the article's loading type is left as it was.
                    // Convert.ToInt16 limits the value to 32767.
                    if (!string.IsNullOrEmpty(ImportColonnaPezziConf))
                    {
                        objcella = exc.LeggiCella(ImportColonnaPezziConf.Trim() + ciclo.ToString());
                        bool swcar = true;
                        if (objcella!=null)
                        {
                            string tportoconf = objcella.ToString().TrimEnd();
                            string[] splittextconf = tportoconf.Split(separatore, StringSplitOptions.None);
                            for (int x1 = 0; x1 < splittextconf[0].Length; x1++)
                            {
                                if (!char.IsNumber(splittextconf[0], x1))
                                    swcar = false;
                            }
                            if (swcar)
                                conf = System.Convert.ToInt16(splittextconf[0]);
                        }
                    }
                    // Price cells are read with Convert.ToDecimal on the cell text, so a mapped
                    // price column needs a filled numeric cell. When ImportswCalcoloIvati is on,
                    // the amount returned by Varie.CalcoloImposta for the row's VAT code is added
                    // to the price.
                    if (!string.IsNullOrEmpty(ImportColonnaPrezzoAcquisto))
                    {
                        objcella = exc.LeggiCella(ImportColonnaPrezzoAcquisto.Trim() + ciclo.ToString());
                        prezzoacq = System.Convert.ToDecimal(objcella.ToString());
                        if (ImportswCalcoloIvati)
                            prezzoacq += Varie.CalcoloImposta(prezzoacq, codiceiva, false);
                    }
                    if (!string.IsNullOrEmpty(ImportColonnaPrezzoVendita))
                    {
                        objcella = exc.LeggiCella(ImportColonnaPrezzoVendita.Trim() + ciclo.ToString());
                        prezzovend = System.Convert.ToDecimal(objcella.ToString());
                        if (ImportswCalcoloIvati)
                            prezzovend += Varie.CalcoloImposta(prezzovend, codiceiva, false);
                    }
                    Articolo o = new Articolo();
                    ListaArticoli o1 = new ListaArticoli();
                    // Looks for an existing article to update. With a producer it matches on code
                    // plus producer. Without one, licence "859" matches on the description
                    // (case-insensitive), and other licences on the code alone.
                    if (!idproduttore.IsNullOrZero())
                        o1 = ListaArticoli.FirstOrDefault(x => x.Codice == codice && x.IdProduttore == idproduttore);
                    else
                    {
                        if (InfoGlobali.LicenzaUso == "859")
                            o1 = ListaArticoli.FirstOrDefault(x => x.Descrizione.ToUpper() == descrizione.ToUpper());
                        else
                            o1 = ListaArticoli.FirstOrDefault(x => x.Codice == codice);
                    }                        
                    // A new article gets empty child collections, so it can be saved and so its
                    // ListaBarcode can be searched below.
                    if (o1 == null)
                    {
                        o = new Articolo();
                        o.ListaBarcode = new ObservableCollection<Articolibarcode>();
                        o.ListaClifor = new ObservableCollection<Articoliclifor>();
                        o.ListaDistintaBase = new ObservableCollection<DistintaBase>();
                        o.ListaSostitutivi = new ObservableCollection<Articolisostitutivi>();
                        o.ListaTaglie = new ObservableCollection<Articolitaglie>();
                        o.ListaUm = new ObservableCollection<Articoliunitamisure>();
                    }
                    else
                    {
                        // An existing article is loaded in full by Id. For licence "859" it keeps
                        // its stored code, because it was matched by description.
                        o = LeggiArticolo(o1.Id);

                        if (InfoGlobali.LicenzaUso == "859")
                            codice = o.Codice;
                    }
                    // From here on, fields are overwritten only when the row gives a non-empty or
                    // non-zero value, so blank cells keep the article's current data.
                    o.Codice = codice;
                    if (!idproduttore.IsNullOrZero())
                        o.IdProduttore = (short)idproduttore;
                    if (!string.IsNullOrEmpty(descrizione))
                    {
                        // Descriptions longer than 100 characters are cut to their first 100.
                        if (descrizione.Length > 100)
                            o.Descrizione = descrizione.Substring(0, 100);
                        else
                            o.Descrizione = descrizione;
                    }
                    if (!string.IsNullOrEmpty(registratorecassa))
                        o.DescrizioneRegistratoreCassa = registratorecassa;
                    if (!string.IsNullOrEmpty(descrizioneaggiuntiva))
                        o.DescrizioneAggiuntiva = descrizioneaggiuntiva;
                    if (!string.IsNullOrEmpty(descrizioneanalitica))
                        o.DescrizioneAnalitica = descrizioneanalitica;
                    if (!idunitamisura.IsNullOrZero())
                        o.IdUnitaMisura = idunitamisura.Value;
                    if (!string.IsNullOrEmpty(codiceiva))
                        o.CodiceIva = codiceiva;
                    if (!idgrumer.IsNullOrZero())
                        o.IdGruppoMerce = idgrumer;
                    // A non-zero pack size sets loading type "C" with the pack size as the loading
                    // coefficient; for example 12 gives a coefficient of 12.
                    if (!string.IsNullOrEmpty(ImportColonnaPezziConf))
                    {
                        if (conf != 0)
                        {
                            o.TipoCarico = "C";
                            o.CoefficienteCarico = (decimal)conf;
                        }
                    }
                    if (!string.IsNullOrEmpty(ImportColonnaPrezzoAcquisto))
                        if (prezzoacq!=0)
                            o.PrezzoAcquisto = prezzoacq;
                    if (!string.IsNullOrEmpty(ImportColonnaPrezzoVendita))
                        if (prezzovend!=0)
                            o.PrezzoVendita = prezzovend;
                    // The prices-include-VAT flag can only be switched on by an import, never off.
                    if (ImportswIvati)
                        o.swPrezziIvati = true;

                    // For licence "859", column F is always read regardless of the mapping, and a
                    // value of "SI" marks the article as a hotel service.
                    if (InfoGlobali.LicenzaUso == "859")
                    {
                        objcella = exc.LeggiCella("F" + ciclo.ToString());
                        if (objcella.ToString().Trim() == "SI")
                        {
                            o.htlTipoServizio = "S";
                            o.swCodiceIvaServiziAlberghieri = true;
                        }
                    }

                    // The article is saved before the barcode is handled, so the barcode row takes
                    // o.Id as it stands after the save.
                    provider.Aggiorna(o);
                    if (!string.IsNullOrEmpty(barcode))
                    {
                        // A barcode already in the article's list is not added again. A
                        // 13-character code gets type "13" and any other length gets type "8".
                        if (o.ListaBarcode.FirstOrDefault(x => x.BarCode == barcode) == null)
                        {
                            Articolibarcode o2 = new Articolibarcode();
                            o2.IdArticolo = o.Id;
                            if (barcode.Length == 13)
                                o2.TipoBarCode = "13";
                            else
                                o2.TipoBarCode = "8";
                            o2.BarCode = barcode;
                            provider.AggiornaBarcode(o2);
                        }
                    }
                }
                // Skipped and imported rows both advance to the next row; only the break
                // statements above stop the loop.
                ciclo += 1;
            }
            exc.Close();
            Mouse.OverrideCursor = Cursors.Arrow;
            CaricaArticoli(TipoRicercaAnagrafica.Codice);
            // The number shown is the row where reading stopped, not a count of imported articles.
            MessageBox.Show("Acquisizione terminata! " + ciclo.ToString());
        }
    }
}
