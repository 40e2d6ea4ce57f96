/*
 * Works out which numbered Sian fields apply to the current article line, shows those fields, and
 * clears the values of the ones that are switched off. It also recalculates document totals,
 * applies a VAT code change to every saved line, reads stock for the current article and deposit,
 * deletes one, several or all lines, and picks the row number for a new line. These methods share
 * the view-model state: ItemCorrente (the movement and its lines), ItemArticoloCorrente (the line
 * being edited), ArticoloCorrente and DocumentoMagazzinoCorrente. GestioneSian must run before
 * SalvaSian, because SalvaSian reads the swSianNN switches that GestioneSian sets. After any
 * deletion or VAT change, the lines are read again through LetturaArticoli and then the totals are
 * recomputed.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Collections.ObjectModel;
using System.Linq;
using Controlli;
using Libreria;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.DataAccess;
using GestioneAnagrafica;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        #region </ Gestione Sian /> //======================================================================
        /// <summary>
        /// Builds the switches in a fixed order of stages, and each later stage can override an
        /// earlier one. First the required fields come from TabellaSian. Then goods-category rules
        /// switch some fields off. Then optional fields are added from the option table. Then
        /// organic fields are limited by category, and IGP rules are applied. Last, visibility is
        /// set and the dialog may open. Apart from the category and IGP stages, this method only
        /// ever sets switches to true. When swRichiamoSian is true, the dialog opens even if the
        /// document does not ask for it.
        /// </summary>
        private void GestioneSian(bool swRichiamoSian)
        {
            //&&R verifico se campi da attivare
            if (TabellaSian.CampiObbligatori.Contains("09")) swSian09 = true;
            if (TabellaSian.CampiObbligatori.Contains("14")) swSian14 = true;
            if (TabellaSian.CampiObbligatori.Contains("20")) swSian20 = true;
            if (TabellaSian.CampiObbligatori.Contains("27")) swSian27 = true;
            if (TabellaSian.CampiObbligatori.Contains("29")) swSian29 = true;
            if (TabellaSian.CampiObbligatori.Contains("30")) swSian30 = true;
            if (TabellaSian.CampiObbligatori.Contains("31")) swSian31 = true;
            if (TabellaSian.CampiObbligatori.Contains("32")) swSian32 = true;
            if (TabellaSian.CampiObbligatori.Contains("33")) swSian33 = true;
            if (TabellaSian.CampiObbligatori.Contains("34")) swSian34 = true;
            if (TabellaSian.CampiObbligatori.Contains("35")) swSian35 = true;
            if (TabellaSian.CampiObbligatori.Contains("36")) swSian36 = true;
            if (TabellaSian.CampiObbligatori.Contains("37")) swSian37 = true;
            if (TabellaSian.CampiObbligatori.Contains("38")) swSian38 = true;
            if (TabellaSian.CampiObbligatori.Contains("39")) swSian39 = true;
            if (TabellaSian.CampiObbligatori.Contains("40")) swSian40 = true;
            if (TabellaSian.CampiObbligatori.Contains("41")) swSian41 = true;
            if (TabellaSian.CampiObbligatori.Contains("42")) swSian42 = true;
            if (TabellaSian.CampiObbligatori.Contains("43")) swSian43 = true;
            if (TabellaSian.CampiObbligatori.Contains("44")) swSian44 = true;
            if (TabellaSian.CampiObbligatori.Contains("45")) swSian45 = true;
            if (TabellaSian.CampiObbligatori.Contains("46")) swSian46 = true;
            if (TabellaSian.CampiObbligatori.Contains("47")) swSian47 = true;
            if (TabellaSian.CampiObbligatori.Contains("48")) swSian48 = true;

            //&&R verifica per condizioni speciali
            GruppiMerceologici IgruppoMerceologico = ListaGruppiMerceologici.FirstOrDefault(x => x.Id == ArticoloCorrente.IdGruppoMerce);
            // Field 20 applies only when the article's goods group has registry category "01",
            // "02" or "03". A missing group counts as a non-matching category, so the field is
            // switched off and bridator value cleared.
            if (IgruppoMerceologico == null || (IgruppoMerceologico.sianCategoria != "01" && IgruppoMerceologico.sianCategoria != "02" && IgruppoMerceologico.sianCategoria != "03"))
            {
                swSian20 = false;
                ItemArticoloCorrente.sianCampo20 = null;
            }
            if (IgruppoMerceologico == null || (IgruppoMerceologico.sianCategoria != "01" && IgruppoMerceologico.sianCategoria != "02" && IgruppoMerceologico.sianCategoria != "03"))
            {
                // Uses the same category test as above to turn off the cold-pressing and
                // cold-extraction fields 31 to 34. It sets their flags to false, not to null.
                // SalvaSian later nulls them because their switches are off.
                swSian31 = false;
                swSian32 = false;
                swSian33 = false;
                swSian34 = false;
                ItemArticoloCorrente.sianPrimaSpremituraFreddo = false;
                ItemArticoloCorrente.sianPrimaSpremituraFreddoFine = false;
                ItemArticoloCorrente.sianEstrattoFreddo = false;
                ItemArticoloCorrente.sianEstrattoFreddoFine = false;
            }

            //&&R imposto campi opzionali
            foreach (var IopzioneAggiungi in TabellaSian.ListaOpzioni)
            {
                // Only the option keys "12-23", "12-24", "35" and "35-36" do anything. Every other
                // PrimaOpzione value is passed over with no change.
                switch (IopzioneAggiungi.PrimaOpzione)
                {
                    case "12-23":
                    case "12-24":
                        // For bulk articles, fields 47 and 48 turn on only if the option lists
                        // them. For other articles, the alternatives "25-28" and "26-28" can turn
                        // on field 39 instead. The IGP stage below can still switch all of these
                        // off again.
                        if (ArticoloCorrente.sianswSfuso == true)
                        {
                            if (IopzioneAggiungi.CampiOpzione.Contains("47")) swSian47 = true;
                            if (IopzioneAggiungi.CampiOpzione.Contains("48")) swSian48 = true;
                        }
                        else
                        {
                            switch (IopzioneAggiungi.Alternativa)
                            {
                                case "25-28":
                                case "26-28":
                                    if (IopzioneAggiungi.CampiAlternativa.Contains("39")) swSian39 = true;
                                    break;

                            }

                        }
                        break;
                    case "35":
                        if (ArticoloCorrente.sianswBiologico == true)
                        {
                            // When neither organic nor in-conversion has been chosen yet, the line
                            // defaults to organic.
                            if (ItemArticoloCorrente.sianBiologico == null && ItemArticoloCorrente.sianInConversione == null) ItemArticoloCorrente.sianBiologico = true;
                            // Organic and in-conversion exclude each other. Whichever one is true
                            // switches on bridator own field and forces the other flag to false.
                            if (ItemArticoloCorrente.sianBiologico == true)
                            {
                                swSian35 = true;
                                ItemArticoloCorrente.sianInConversione = false;
                            }
                            else if (ItemArticoloCorrente.sianInConversione == true)
                            {
                                swSian37 = true;
                                ItemArticoloCorrente.sianBiologico = false;
                            }
                            else
                            {
                                // This branch is reached when organic is false and in-conversion
                                // is false or null. For example, with organic false and
                                // in-conversion null, field 35 is still shown and in-conversion
                                // becomes false, while organic stays false.
                                swSian35 = true;
                                ItemArticoloCorrente.sianInConversione = false;
                            }
                        }
                        else
                        {
                            // For an article not marked organic, the in-conversion field appears
                            // only when the option's alternative contains "37". When it does,
                            // organic is forced to false.
                            if (IopzioneAggiungi.Alternativa.Contains("37"))
                            {
                                swSian37 = true;
                                ItemArticoloCorrente.sianBiologico = false;
                            }
                        }
                        break;
                    case "35-36":
                        // swSian3536 is set for this option whether or not the article is organic.
                        // It does not feed into the visibility step below.
                        swSian3536 = true;
                        if (ArticoloCorrente.sianswBiologico == true)
                        {
                            // This is the paired start/end version of the "35" case. Both organic
                            // flags default to true together, and picking one state clears both
                            // flags of the other state.
                            if (ItemArticoloCorrente.sianBiologico == null && ItemArticoloCorrente.sianInConversione == null)
                            {
                                ItemArticoloCorrente.sianBiologico = true;
                                ItemArticoloCorrente.sianBiologicoFine = true;
                            }
                            if (ItemArticoloCorrente.sianBiologico == true)
                            {
                                swSian35 = true;
                                swSian36 = true;
                                ItemArticoloCorrente.sianInConversione = false;
                                ItemArticoloCorrente.sianInConversioneFine = false;
                            }
                            else if (ItemArticoloCorrente.sianInConversione == true)
                            {
                                swSian37 = true;
                                swSian38 = true;
                                ItemArticoloCorrente.sianBiologico = false;
                                ItemArticoloCorrente.sianBiologicoFine = false;
                            }
                            else
                            {
                                swSian35 = true;
                                swSian36 = true;
                                ItemArticoloCorrente.sianInConversione = false;
                                ItemArticoloCorrente.sianInConversioneFine = false;
                            }
                        }
                        else
                        {
                            if (IopzioneAggiungi.Alternativa.Contains("37-38"))
                            {
                                swSian37 = true;
                                swSian38 = true;
                                ItemArticoloCorrente.sianBiologico = false;
                                ItemArticoloCorrente.sianBiologicoFine = false;
                            }
                        }
                        break;
                }
            }

            //&&R Gestioni particolari per biologico su articolo
            if (IgruppoMerceologico == null || (IgruppoMerceologico.sianCategoria != "01" && IgruppoMerceologico.sianCategoria != "02"
                && IgruppoMerceologico.sianCategoria != "03" && IgruppoMerceologico.sianCategoria != "99"))
            {
                // This category test also accepts "99", which the earlier tests did not. A
                // category "99" article therefore keeps fields 35 to 38, even though it has
                // already lost field 20 and fields 31 to 34. A missing group or any other category
                // clears all four organic flags to false.
                swSian35 = false;
                swSian36 = false;
                swSian37 = false;
                swSian38 = false;
                ItemArticoloCorrente.sianBiologico = false;
                ItemArticoloCorrente.sianBiologicoFine = false;
                ItemArticoloCorrente.sianInConversione = false;
                ItemArticoloCorrente.sianInConversioneFine = false;
            }

            //&&R gestiono disattivazione campi particolari per check articolo
            if (ArticoloCorrente.UtfswIGP == true)
            {
                // An IGP article cannot use the not-labelled fields 39 and 40, even if a bulk
                // option or an alternative turned field 39 on earlier.
                swSian39 = false;
                ItemArticoloCorrente.sianNonEtichettato = false;
                swSian40 = false;
                ItemArticoloCorrente.sianNonEtichettatoFine = false;
            }
            if (ArticoloCorrente.UtfswIGP == null || ArticoloCorrente.UtfswIGP == false)
            {
                // When the IGP flag is null or false, fields 41 to 48 are switched off and their
                // values are cleared. So fields 47 and 48 from the bulk option survive only for
                // IGP articles.
                swSian41 = false;
                swSian42 = false;
                swSian43 = false;
                swSian44 = false;
                swSian45 = false;
                swSian46 = false;
                swSian47 = false;
                swSian48 = false;
                ItemArticoloCorrente.sianDataRaccoltaOlive = null;
                ItemArticoloCorrente.sianOraRaccoltaOlive = null;
                ItemArticoloCorrente.sianDataMolituraOlive = null;
                ItemArticoloCorrente.sianOraMolituraOlive = null;
                ItemArticoloCorrente.sianAnnata = null;
                ItemArticoloCorrente.sianCollariniDal = null;
                ItemArticoloCorrente.sianCollariniAl = null;
                ItemArticoloCorrente.sianCapacitaConfezione = null;
                ItemArticoloCorrente.sianDataCertificato = null;
                ItemArticoloCorrente.sianNumeroCertificato = null;
            }
            // When the vintage field is active and the vintage is null or zero, it defaults to the
            // year before the document's year. A document in year Y gives Y − 1.
            if (swSian43 && ItemArticoloCorrente.sianAnnata.IsNullOrZero()) ItemArticoloCorrente.sianAnnata = ItemCorrente.DataDocumento.Year - 1;

            //&&R condizioni speciali per valori per condimenti e per lavoro conto terzi
            if (swSian29 && DocumentoMagazzinoCorrente.CausaleSian == "S7" && string.IsNullOrEmpty(ItemArticoloCorrente.DescrizioneAggiuntiva))
                ItemArticoloCorrente.DescrizioneAggiuntiva = "PRODUZIONE DI CONDIMENTI";
            // Field 29 takes a default description on cause "S7", and only when the description is
            // empty. Field 30 marks work for third parties for any cause that starts with "T".
            if (swSian30 && DocumentoMagazzinoCorrente.CausaleSian.StartsWith("T")) ItemArticoloCorrente.sianLavoroContoTerzi = true;

            // This step only ever makes fields visible and never hides one. So whatever value a
            // visibility property held before the call stays in place for every switch that is
            // false.
            if (swSian09) swSianVisibility09 = Visibility.Visible;
            if (swSian14) swSianVisibility14 = Visibility.Visible;
            if (swSian20) swSianVisibility20 = Visibility.Visible;
            if (swSian27) swSianVisibility27 = Visibility.Visible;
            if (swSian29) swSianVisibility29 = Visibility.Visible;
            if (swSian30) swSianVisibility30 = Visibility.Visible;
            if (swSian31) swSianVisibility31 = Visibility.Visible;
            if (swSian32) swSianVisibility32 = Visibility.Visible;
            if (swSian33) swSianVisibility33 = Visibility.Visible;
            if (swSian34) swSianVisibility34 = Visibility.Visible;
            if (swSian35) swSianVisibility35 = Visibility.Visible;
            if (swSian36) swSianVisibility36 = Visibility.Visible;
            if (swSian37) swSianVisibility37 = Visibility.Visible;
            if (swSian38) swSianVisibility38 = Visibility.Visible;
            if (swSian39) swSianVisibility39 = Visibility.Visible;
            if (swSian40) swSianVisibility40 = Visibility.Visible;
            if (swSian41) swSianVisibility41 = Visibility.Visible;
            if (swSian42) swSianVisibility42 = Visibility.Visible;
            if (swSian43) swSianVisibility43 = Visibility.Visible;
            if (swSian44) swSianVisibility44 = Visibility.Visible;
            if (swSian45) swSianVisibility45 = Visibility.Visible;
            if (swSian46) swSianVisibility46 = Visibility.Visible;
            if (swSian47) swSianVisibility47 = Visibility.Visible;
            if (swSian48) swSianVisibility48 = Visibility.Visible;

            // Only a cause of exactly "S" sets direct packaging. This flag is independent of the
            // field switches above.
            if (DocumentoMagazzinoCorrente.CausaleSian == "S") ItemArticoloCorrente.swSianConfezionamentoDiretto = true;

            //&&R nel caso devo aprire finestra conn i campi sian
            if (DocumentoMagazzinoCorrente.swUCSian == true || swRichiamoSian == true)
            {
                // The dialog receives this view model and runs modally. GestioneSian returns only
                // after the dialog is closed.
                WPFMovimentiMagazzinoArticoliSian ISian = new WPFMovimentiMagazzinoArticoliSian(this);
                ISian.ShowDialog();
            }
        }

        /// <summary>
        /// Runs after GestioneSian and reads the same switches. Every field whose switch is off is
        /// set to null, so no hidden field is stored with a value. Values that GestioneSian had set
        /// to false also end up null here.
        /// </summary>
        private void SalvaSian()
        { //&&R se campi non visibili non devono avere valori
            if (!swSian09) ItemArticoloCorrente.sianCommittente = null;
            if (!swSian14) ItemArticoloCorrente.sianStabilimentoProvenienzaDestinazione = null;
            if (!swSian20) ItemArticoloCorrente.sianCampo20 = null;
            if (!swSian27) ItemArticoloCorrente.sianQuantitaPerditeCali = null;
            // The extra description is cleared only on documents that have a Sian cause. Documents
            // without one keep their free description even though field 29 is off.
            if (!swSian29 && !string.IsNullOrEmpty(DocumentoMagazzinoCorrente.CausaleSian)) ItemArticoloCorrente.DescrizioneAggiuntiva = null;
            if (!swSian30) ItemArticoloCorrente.sianLavoroContoTerzi = null;
            if (!swSian31) ItemArticoloCorrente.sianPrimaSpremituraFreddo = null;
            if (!swSian32) ItemArticoloCorrente.sianPrimaSpremituraFreddoFine = null;
            if (!swSian33) ItemArticoloCorrente.sianEstrattoFreddo = null;
            if (!swSian34) ItemArticoloCorrente.sianEstrattoFreddoFine = null;
            if (!swSian35) ItemArticoloCorrente.sianBiologico = null;
            if (!swSian36) ItemArticoloCorrente.sianBiologicoFine = null;
            if (!swSian37) ItemArticoloCorrente.sianInConversione = null;
            if (!swSian38) ItemArticoloCorrente.sianInConversioneFine = null;
            if (!swSian39) ItemArticoloCorrente.sianNonEtichettato = null;
            if (!swSian40) ItemArticoloCorrente.sianNonEtichettatoFine = null;
            // Fields 41 and 42 each cover a date and a time, so switching either one off clears
            // both values of its pair.
            if (!swSian41)
            {
                ItemArticoloCorrente.sianDataRaccoltaOlive = null;
                ItemArticoloCorrente.sianOraRaccoltaOlive = null;
            }
            if (!swSian42)
            {
                ItemArticoloCorrente.sianDataMolituraOlive = null;
                ItemArticoloCorrente.sianOraMolituraOlive = null;
            }
            if (!swSian43) ItemArticoloCorrente.sianAnnata = null;
            if (!swSian44) ItemArticoloCorrente.sianCollariniDal = null;
            if (!swSian45) ItemArticoloCorrente.sianCollariniAl = null;
            if (!swSian46) ItemArticoloCorrente.sianCapacitaConfezione = null;
            if (!swSian47) ItemArticoloCorrente.sianDataCertificato = null;
            if (!swSian48) ItemArticoloCorrente.sianNumeroCertificato = null;
        }
        #endregion

        #region </ TotaleDocumento /> //=======================================================================
        //&&R evento chiamato sia da aggiorna articolo che di conseguenza dalle spese
        //======================================================================================================
        internal void CalcoloTotaleDocumento(Documentimagazzino documento, Movimentimagazzino movimento)
        {
            // Passes swRicalcoloSpese and DGMagazzino to the library's totals step. The net-to-pay
            // step then runs on the same movement after the totals step.
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(documento, movimento, swRicalcoloSpese, DGMagazzino);
            LibreriaMagazzino.MovimentiMagazzino.CalcoloNettoPagare(movimento);
        }

        //======================================================================================================
        internal void ScontoTotali(object totaleselezionato)
        {
            Movimentimagazzinoconti risultato = new Movimentimagazzinoconti();
            risultato = totaleselezionato as Movimentimagazzinoconti;
            // Prompts with the row's current discount and stores the entered value as a decimal.
            // The whole document is then recomputed so the discount is reflected in the totals.
            risultato.Sconto = VarieMagazzino.InputDecimali("Sconto", risultato.Sconto, 4, 2).ToDecimal();
            CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);
        }
        #endregion

        #region </ CambioCodiceIVA /> //========================================================================
        //&&R evento scatenato al cambio del cliente e al cambio della lettera di intento
        //=======================================================================================================
        internal void CambioCodiceIVA()
        {
            // Does nothing when the movement has no lines. Otherwise it asks for confirmation,
            // with No as the default answer.
            if (ItemCorrente.ListaMovimentiArticoli != null && ItemCorrente.ListaMovimentiArticoli.Count() != 0)
            {
                if (MessageBox.Show("Confermi il cambio del codice IVA sugli articoli", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    // Only lines already saved (Id not 0) are updated. New unsaved lines keep
                    // their VAT code.
                    foreach (var item in ItemCorrente.ListaMovimentiArticoli.Where(x => x.Id != 0))
                    {
                        Articoli Iarticolo = new Articoli();
                        // A line with no article id keeps an empty article, so bridator VAT code falls
                        // back to the empty article's value.
                        if (item.IdArticolo.IsNullOrZero() == false) Iarticolo = ArchiviProvider.GetArticolo(item.IdArticolo.Value);

                        // Each line is cloned into ItemArticoloCorrente, so after the loop
                        // ItemArticoloCorrente holds a clone of the last saved line.
                        ItemArticoloCorrente = item.Clone() as Movimentimagazzinoarticoli;

                        //&&R comunque se ho esenzione sul documento la metto;
                        if (ItemCorrente.EsenzioneIva != null) ItemArticoloCorrente.CodiceIva = ItemCorrente.EsenzioneIva;
                        else ItemArticoloCorrente.CodiceIva = Iarticolo.CodiceIva;

                        //&& ora sono gia' fuori, intanto aggiorno utilizzoIntento solo se cliente e lettera
                        if (ItemCorrente.IdClifor.IsNullOrZero() == false && CliforCorrente.ImportoEsenzioneIVA.IsNullOrZero() == false
                            && string.IsNullOrEmpty(ItemCorrente.EsenzioneIva) == false && ItemArticoloCorrente.IdArticolo.IsNullOrZero() == false)
                        {
                            // With a customer, an exemption amount, an exemption code and an
                            // article all present, the code starts from the article's own VAT
                            // code. It switches to the exemption only while usage is null, zero or
                            // below the amount. For example, an amount of 1000 with usage 400
                            // gives the exemption, while usage of 1000 restores the article's
                            // code.
                            string CodiceIva = Iarticolo.CodiceIva;
                            decimal? utilizzoIntento = LibreriaMagazzino.MovimentiMagazzino.LeggiUtilizzoIntento(ItemCorrente.IdClifor.Value);
                            if (utilizzoIntento.IsNullOrZero() || utilizzoIntento < CliforCorrente.ImportoEsenzioneIVA) CodiceIva = ItemCorrente.EsenzioneIva;
                            ItemArticoloCorrente.CodiceIva = CodiceIva;
                        }

                        // Line totals are computed on the original list item. AggiornaArticolo
                        // then receives the clone that carries the new VAT code.
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, item, Iarticolo, DocumentoMagazzinoCorrente, ListaGiacenze, CalcoloPrezzi, false, false, swCoefficiente, swMisura, true, false, DGMagazzino);
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, false, DGMagazzino);
                    }
                    // Document totals are computed once after all lines are processed. The lines
                    // are then reread so the grid shows the stored values.
                    CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);
                    LetturaArticoli();
                    ItemCorrentePrecedente.EsenzioneIva = ItemCorrente.EsenzioneIva;
                }
                // Whether or not the user confirmed, the previous-state copy takes the current
                // exemption code.
                ItemCorrentePrecedente.EsenzioneIva = ItemCorrente.EsenzioneIva;
            }
        }
        #endregion

        #region </ LetturaGiacenze /> //========================================================================
        //&&R evento chiamato al cambio articolo, data documento, deposito, e dalla maschera articoli
        //=======================================================================================================
        internal void LetturaGiacenze()
        {
            decimal ridotto = 1;
            // Both lists are rebuilt on every call. Without an article and a deposit,
            // ListaGiacenze stays empty and Giacenza stays a fresh empty object.
            ListaGiacenze = new ObservableCollection<GiacenzeCalcolo>();
            Giacenza = new GiacenzeCalcolo();
            if (ItemArticoloCorrente.IdArticolo.IsNullOrZero() == false && ItemArticoloCorrente.IdDeposito.IsNullOrZero() == false)
            {
                // Computes stock for the document's year and section, passing the year-end and the
                // document date. A second entry, computed with section 99, is added further down
                // only when sections are in use and the visibility level is 9. That second entry
                // does not have the line's own quantity backed out.
                Giacenza = Giacenze.CalcoloGiacenze(ItemArticoloCorrente.IdArticolo.Value, ItemArticoloCorrente.IdDeposito.Value, ItemCorrente.DataDocumento.Year, (short)ItemCorrente.Sezionale, new DateTime(ItemCorrente.DataDocumento.Year, 12, 31), ItemCorrente.DataDocumento, DGMagazzino);
                ListaGiacenze.Add(Giacenza);

                //&&R memorizzo in studio la giacenza se modifico il documento
                if (ItemArticoloCorrente.Id != 0)
                {
                    // For a line that is already saved, its own quantity is backed out of the
                    // displayed stock. The quantity is divided by the capacity when the capacity
                    // is set, is not 1, and the line's unit differs from the article's unit. For
                    // example, 12 with a capacity of 6 gives 2.
                    decimal? conversione = ItemArticoloCorrente.Quantita;
                    if (ArticoloCorrente.Capacita != null && ArticoloCorrente.Capacita != ridotto && ItemArticoloCorrente.IdUnitaMisura != ArticoloCorrente.IdUnitaMisura) conversione = conversione / ArticoloCorrente.Capacita;
                    switch (DocumentoMagazzinoCorrente.EsistenzaQuantita)
                    {
                        // On a "+" document the quantity is subtracted from existence, and on a
                        // "-" document it is added. Any other sign, or a null quantity, leaves
                        // existence unchanged.
                        case "+": if (conversione != null) Giacenza.Esistenza -= conversione.Value; break;
                        case "-": if (conversione != null) Giacenza.Esistenza += conversione.Value; break;
                        default: break;
                    }
                }

                //&&R se ho sezionale giacenza anche sezionale generico
                if (DGMagazzino.UtilizzoSezionali == true && Libreria.InfoGlobali.LivelloVisibilita == 9)
                    ListaGiacenze.Add(Giacenze.CalcoloGiacenze(ItemArticoloCorrente.IdArticolo.Value, ItemArticoloCorrente.IdDeposito.Value, ItemCorrente.DataDocumento.Year, 99, new DateTime(ItemCorrente.DataDocumento.Year, 12, 31), ItemCorrente.DataDocumento, DGMagazzino));
            }
        }
        #endregion

        #region </ CancellaArticolo /> //=======================================================================
        //&&R evento chiamato sia dalla barra comandi che dalla toolbar contestuale
        //=======================================================================================================
        public void CancellaArticolo()
        {
            // The row number is captured before deletion so the new line can reuse it afterwards.
            int rigoprimacancella = ItemArticoloCorrente.Rigo;
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // If the library delete fails, the method stops and nothing is reread or recalculated.
            if (LibreriaMagazzino.MovimentiMagazzino.CancellaRigo(ItemArticoloCorrente.Id) == false) return;

            // Lines are reread before totals so the total no longer includes the deleted row.
            LetturaArticoli();
            CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);

            // Outside search mode, a new line opens at the deleted row's number. In search mode,
            // all lines are shown again when none are selected. Otherwise the new line opens at
            // the first selected row.
            if (swRicercaArticoli == false) RigoNuovo(rigoprimacancella);
            else
            {
                if (ItemCorrente.ListaMovimentiArticoli.Count(x => x.swSelezione == true) == 0) VisualizzatuttiArticoli();
                else RigoNuovo(ItemCorrente.ListaMovimentiArticoli.First(x => x.swSelezione == true).Rigo);
            }
        }
        #endregion

        #region </ CancellaTuttiArticoli /> //==================================================================
        //&&R evento chiamato dalla toolbar contestuale
        //=======================================================================================================
        public void CancellaTuttiArticoli()
        {
            // More than one highlighted grid row means only those rows are deleted. One row or
            // none means every line is deleted.
            if (UCMM.lstArticoli.SelectedItems != null && UCMM.lstArticoli.SelectedItems.Count > 1)
            {
                if (MessageBox.Show("Confermi la cancellazione degli articoli selezionati?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            }
            else
            {
                if (MessageBox.Show("Confermi la cancellazione di tutti gli articoli?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            }

            // The password prompt appears only outside debug mode and when the document requires
            // it. A closed or cancelled dialog (result null or false) aborts the whole deletion.
            if (Libreria.InfoGlobali.ModalitaDebug == false && DocumentoMagazzinoCorrente.swPasswordCancellazione == true)
            {
                WPFInputPassword IPWD = new WPFInputPassword("", "RD");
                IPWD.ShowDialog();
                if (IPWD.DialogResult == null || IPWD.DialogResult == false) return;
            }
            // Selection flags are cleared first, then set only on the grid's highlighted rows as
            // each one is deleted. After this, swSelezione marks exactly the rows removed.
            if (UCMM.lstArticoli.SelectedItems != null && UCMM.lstArticoli.SelectedItems.Count > 1)
            {
                foreach (Movimentimagazzinoarticoli item in ItemCorrente.ListaMovimentiArticoli.Where(x => x.swSelezione == true))
                {
                    item.swSelezione = false;
                }
                foreach (var item in UCMM.lstArticoli.SelectedItems)
                {
                    Movimentimagazzinoarticoli IMov = item as Movimentimagazzinoarticoli;
                    IMov.swSelezione = true;
                    LibreriaMagazzino.MovimentiMagazzino.CancellaRigo(IMov.Id);
                }
            }
            else
            {
                // In search mode, only lines already flagged as selected are deleted. Otherwise
                // every line is deleted.
                foreach (var item in ItemCorrente.ListaMovimentiArticoli)
                {
                    if (swRicercaArticoli == true && item.swSelezione == false) continue;
                    else LibreriaMagazzino.MovimentiMagazzino.CancellaRigo(item.Id);
                }
            }
            // In search mode, the list keeps every line regardless of bridator selection flag. Outside
            // search mode, the list is emptied.
            if (swRicercaArticoli)
                ItemCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>(ItemCorrente.ListaMovimentiArticoli.Where(x => x.swSelezione == false || swRicercaArticoli == true && x.swSelezione == true));
            else
                ItemCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();

            // Totals are recomputed after the list is replaced, and then all lines are shown
            // again.
            CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);
            VisualizzatuttiArticoli();
        }
        #endregion

        #region </ Lettura Collezioni /> //=====================================================================
        //&&R Centralizza la lettura delle collezioni articoli in un punto
        //=======================================================================================================
        private void LetturaArticoli()
        {
            //centralizzo qui la lettura delle liste per tenerle sempre allineate nella successione giusta
            LibreriaMagazzino.MovimentiMagazzino.LetturaArticoli(ItemCorrente);
            //ora le collego al xaml
            // ListaArticoliView è il punto che la mia griglia legge
            ListaArticoliView = System.Windows.Data.CollectionViewSource.GetDefaultView(ItemCorrente.ListaMovimentiArticoli);
            // The filter is set on the view each time the view is fetched, so the grid's view
            // always carries ListaArticoliViewFiltro.
            ListaArticoliView.Filter = ListaArticoliViewFiltro;
        }
        #endregion

        #region </ PreparoNuovoArticolo /> //===================================================================
        //&&R dopo il successo del salvataggio preparo un nuovo articolo se attivato il flag
        //&&R chiamato anche al click della toolbar contestuale
        //=======================================================================================================
        internal void NuovoArticolo()
        {
            // An empty or null list starts at row 1. Otherwise the new row is one more than
            // LeggiNumeroRigo: a return of 7 gives row 8.
            int rigo = 1;
            if (ItemCorrente.ListaMovimentiArticoli != null && ItemCorrente.ListaMovimentiArticoli.Count() > 0)
            {
                rigo = LeggiNumeroRigo();
                rigo++;
            }
            RigoNuovo(rigo);
        }
        #endregion
    }
}
