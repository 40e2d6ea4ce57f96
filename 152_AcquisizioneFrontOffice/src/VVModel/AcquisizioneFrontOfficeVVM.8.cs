/*
 * Turns front-office cash-document lines into accounting postings by choosing a revenue type,
 * resolving a sub-account (Sottoconto) and cost centre from the mappings in RaccordoCorrente, and
 * passing the amount to AggiornoConto. CalcoloTipoServizio derives the revenue type code from
 * CassaCorrente. AggiornaServizio uses that kind of code to search RaccordoCorrente.ListaMovimenti
 * through a fixed chain of fallbacks. AggiornaUtilizzoAcconto posts the use of an advance-payment
 * document. All three read the shared RaccordoCorrente and CassaCorrente, and AggiornaServizio
 * adds unmapped services to ErroriEsporta. At each resolved step clcCentroCosto is called with the
 * chosen mapping's values before AggiornoConto receives CodiceAppalto, CodiceCantiere and
 * CodiceCentroCosto.
 */
using System;
using System.Linq;
using AcquisizioneFrontOffice.Model;
using AcquisizioneFrontOffice.DataAccess;
using Libreria;
using Controlli;
using System.Windows;
using System.ComponentModel;

namespace AcquisizioneFrontOffice.VVModel
{
    public partial class AcquisizioneFrontOfficeVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Returns "O" unless the mapping flag swRicaviOspitiPassanti is true and a non-zero
        /// service id is given; only then can document type and state switch it to "P". For
        /// example, "FT" with TipoFatturazione "C" and Stato "EA" gives "P". "NC" and any unlisted
        /// type stay "O".
        /// </summary>
        private string CalcoloTipoServizio(int? idservizi)
        {
            string tiposerv = "O";

            if (RaccordoCorrente.swRicaviOspitiPassanti == true && FunzioniNumeriche.IsNullOrZero(idservizi) == false)
            {
                switch (CassaCorrente.TipoDocumento)
                {
                    case "FT":
                        // A deferred invoice ("D") always counts as guest revenue, whatever bridator
                        // state.
                        if (CassaCorrente.TipoFatturazione == "D")
                        {
                            tiposerv = "O";
                        }//if (CassaCorrente.TipoFatturazione == "D")
                        else if (CassaCorrente.Stato == "EA")
                        {
                            tiposerv = "P";
                        }

                        break;
                    case "NC":
                        break;
                    case "RF":
                        // Side effect: CassaCorrente.Stato is overwritten with the state read for
                        // the voided fiscal number, and it keeps that value for any later code
                        // that reads Stato on this document.
                        if (!string.IsNullOrEmpty(CassaCorrente.NumeroFiscaleAnnullato))
                            CassaCorrente.Stato = provider.LeggiRFAnnullato(CassaCorrente.NumeroFiscaleAnnullato);//NC e storno
                        // An "RF" document whose state is "EA", or that has no state, counts as
                        // "P".
                        if (CassaCorrente.Stato == "EA" || string.IsNullOrEmpty(CassaCorrente.Stato))
                        {
                            tiposerv = "P";
                        }
                        break;
                }//switch (CassaCorrente.TipoDocumento)
            }//if (RaccordoCorrente.swRicaviOspitiPassanti==true && FunzioniNumeriche.IsNullOrZero(idservizi)==false)

            return tiposerv;
        }

        /// <summary>
        /// Resolves the Sottoconto for one service line through a series of lookups, stopping at
        /// the first hit. It tries article mappings (Tipo "A") with the exact meal and then with no
        /// meal. Next it tries department plus goods-group mappings (Tipo "R"), first with the
        /// article's own group and then its root group, for the exact meal and then no meal. Then
        /// comes department only, and last the configured fallback. Gift and advance flags can then
        /// override the account, and the line's value is posted. The method always returns true.
        /// </summary>
        private bool AggiornaServizio(int? idservizio, string tiposervizio, string pasto, int? idreparto, string htltiposervizio,
                                        bool swacconto, string codiceiva, bool? swcodiceivaservizialberghieri, decimal valore, decimal quantita, bool? swomaggio)
        {
            long Sottoconto = 0;
            string tipoextrasottoconto = string.Empty;

            // Each lookup uses FirstOrDefault, so if several mappings match the same key, the
            // first one in ListaMovimenti wins.
            Raccordihotelmovimenti rh = RaccordoCorrente.ListaMovimenti.FirstOrDefault(x => x.Tipo == "A" && x.IdArticolo == idservizio && x.TipoRicavo == tiposervizio && x.Pasto == pasto);
            if (rh != null)
            {
                clcCentroCosto(RaccordoCorrente.swStessoDB, rh.IdAppaltoCommessa, rh.IdCantiere, rh.IdCentroCosto, rh.CodiceAppaltoCommessa, rh.CodiceCantiere, rh.CodiceCentroCosto);

                Sottoconto = rh.Sottoconto;
            }
            else
            {
                // Falls back to an article mapping stored without a meal, which acts as the
                // default for every meal of that article.
                rh = RaccordoCorrente.ListaMovimenti.FirstOrDefault(x => x.Tipo == "A" && x.IdArticolo == idservizio && x.TipoRicavo == tiposervizio && x.Pasto == null);
                if (rh != null)
                {
                    clcCentroCosto(RaccordoCorrente.swStessoDB, rh.IdAppaltoCommessa, rh.IdCantiere, rh.IdCentroCosto, rh.CodiceAppaltoCommessa, rh.CodiceCantiere, rh.CodiceCentroCosto);

                    Sottoconto = rh.Sottoconto;
                }
            }//if (rh != null)

            LibreriaMagazzino.Model.Articoli articolo = null;
            // The article is looked up only in ElencoServizi. A service missing there skips every
            // group-based lookup and goes straight to the department-only lookups below.
            if (FunzioniNumeriche.IsNullOrZero(idservizio) == false)
                articolo = ElencoServizi.FirstOrDefault(x => x.Id == idservizio);
            if (Sottoconto == 0 && FunzioniNumeriche.IsNullOrZero(idservizio) == false)
            {
                if (articolo != null)
                {
                    rh = RaccordoCorrente.ListaMovimenti.FirstOrDefault(x => x.Tipo == "R" && x.IdReparto == idreparto && x.IdGruppoMerceologico == articolo.IdGruppoMerce && x.TipoRicavo == tiposervizio && x.Pasto == pasto);
                    if (rh != null)
                    {
                        Sottoconto = rh.Sottoconto;

                        clcCentroCosto(RaccordoCorrente.swStessoDB, rh.IdAppaltoCommessa, rh.IdCantiere, rh.IdCentroCosto, rh.CodiceAppaltoCommessa, rh.CodiceCantiere, rh.CodiceCentroCosto);
                    }
                    else
                    {
                        if (FunzioniNumeriche.IsNullOrZero(articolo.IdGruppoMerce) == false)
                        {
                            // Walks up the goods-group tree to its root. For example, group 12
                            // with parent 5, and group 5 with no parent, ends with IdParent = 5.
                            // First throws if a group id on the way is not in
                            // ListaGruppiMerceologici.
                            int idgrp = (int)articolo.IdGruppoMerce;
                            int IdParent = 0;
                            while (IdParent == 0)
                            {
                                LibreriaMagazzino.Model.GruppiMerceologici gruppocurrent = ListaGruppiMerceologici.First(x => x.Id == idgrp);
                                if (FunzioniNumeriche.IsNullOrZero(gruppocurrent.IdParent))
                                    IdParent = gruppocurrent.Id;
                                else
                                    idgrp = (int)gruppocurrent.IdParent;
                            }

                            // When the article's group is already the root, the root lookup would
                            // repeat the key just tried, so it is skipped.
                            if (IdParent != articolo.IdGruppoMerce)
                            {
                                rh = RaccordoCorrente.ListaMovimenti.FirstOrDefault(x => x.Tipo == "R" && x.IdReparto == idreparto && x.IdGruppoMerceologico == IdParent && x.TipoRicavo == tiposervizio && x.Pasto == pasto);
                                if (rh != null)
                                {
                                    Sottoconto = rh.Sottoconto;

                                    clcCentroCosto(RaccordoCorrente.swStessoDB, rh.IdAppaltoCommessa, rh.IdCantiere, rh.IdCentroCosto,
                                                    rh.CodiceAppaltoCommessa, rh.CodiceCantiere, rh.CodiceCentroCosto);
                                }
                            }
                        }//if (FunzioniNumeriche.IsNullOrZero(articolo.IdGruppoMerce) == false)
                    }//else

                    // Runs only when the meal-specific group and root-group lookups both failed,
                    // or were never tried. It repeats them for mappings stored without a meal.
                    if (Sottoconto == 0)
                    {
                        rh = RaccordoCorrente.ListaMovimenti.FirstOrDefault(x => x.Tipo == "R" && x.IdReparto == idreparto && x.IdGruppoMerceologico == articolo.IdGruppoMerce && x.TipoRicavo == tiposervizio && x.Pasto == null);
                        if (rh != null)
                        {
                            Sottoconto = rh.Sottoconto;

                            clcCentroCosto(RaccordoCorrente.swStessoDB, rh.IdAppaltoCommessa, rh.IdCantiere, rh.IdCentroCosto, rh.CodiceAppaltoCommessa, rh.CodiceCantiere, rh.CodiceCentroCosto);
                        }
                        else
                        {
                            if (FunzioniNumeriche.IsNullOrZero(articolo.IdGruppoMerce) == false)
                            {
                                int idgrp = (int)articolo.IdGruppoMerce;
                                int IdParent = 0;
                                while (IdParent == 0)
                                {
                                    LibreriaMagazzino.Model.GruppiMerceologici gruppocurrent = ListaGruppiMerceologici.First(x => x.Id == idgrp);
                                    if (FunzioniNumeriche.IsNullOrZero(gruppocurrent.IdParent))
                                        IdParent = gruppocurrent.Id;
                                    else
                                        idgrp = (int)gruppocurrent.IdParent;
                                }
                                if (IdParent != articolo.IdGruppoMerce)
                                {
                                    rh = RaccordoCorrente.ListaMovimenti.FirstOrDefault(x => x.Tipo == "R" && x.IdReparto == idreparto && x.IdGruppoMerceologico == IdParent && x.TipoRicavo == tiposervizio && x.Pasto == null);
                                    if (rh != null)
                                    {
                                        Sottoconto = rh.Sottoconto;

                                        clcCentroCosto(RaccordoCorrente.swStessoDB, rh.IdAppaltoCommessa, rh.IdCantiere, rh.IdCentroCosto, rh.CodiceAppaltoCommessa, rh.CodiceCantiere, rh.CodiceCentroCosto);
                                    }
                                }
                            }//if (FunzioniNumeriche.IsNullOrZero(articolo.IdGruppoMerce)==false)
                        }//else
                    }//if (Sottoconto == 0)
                }//if (articolo != null)
            }//if (Sottoconto == 0 && FunzioniNumeriche.IsNullOrZero(idservizio) == false)
            if (Sottoconto == 0)
            {
                // Department-wide mappings must have no goods group, so a mapping tied to some
                // other group can never be picked up here.
                rh = RaccordoCorrente.ListaMovimenti.FirstOrDefault(x => x.Tipo == "R" && x.IdReparto == idreparto && x.TipoRicavo == tiposervizio && x.Pasto == pasto && x.IdGruppoMerceologico == null);
                if (rh != null)
                {
                    Sottoconto = rh.Sottoconto;

                    clcCentroCosto(RaccordoCorrente.swStessoDB, rh.IdAppaltoCommessa, rh.IdCantiere, rh.IdCentroCosto, rh.CodiceAppaltoCommessa, rh.CodiceCantiere, rh.CodiceCentroCosto);
                }
                else
                {
                    rh = RaccordoCorrente.ListaMovimenti.FirstOrDefault(x => x.Tipo == "R" && x.IdReparto == idreparto && x.TipoRicavo == tiposervizio && x.Pasto == null && x.IdGruppoMerceologico == null);
                    if (rh != null)
                    {
                        Sottoconto = rh.Sottoconto;

                        clcCentroCosto(RaccordoCorrente.swStessoDB, rh.IdAppaltoCommessa, rh.IdCantiere, rh.IdCentroCosto, rh.CodiceAppaltoCommessa, rh.CodiceCantiere, rh.CodiceCentroCosto);
                    }
                }//else
            }//if (Sottoconto==0)

            if (Sottoconto == 0)
            {
                // With no mapping found, the cost centre falls back to the one configured on
                // RaccordoCorrente itself.
                clcCentroCosto(RaccordoCorrente.swStessoDB, RaccordoCorrente.IdAppaltoCommessa, RaccordoCorrente.IdCantiere, RaccordoCorrente.IdCentroCosto,
                                RaccordoCorrente.CodiceAppaltoCommessa, RaccordoCorrente.CodiceCantiere, RaccordoCorrente.CodiceCentroCosto);

                if (FunzioniNumeriche.IsNullOrZero(idservizio) == false)
                {
                    // A service whose htlTipoServizio is "A" still gets the fallback account, but
                    // no error message is recorded for it.
                    if (FunzioniNumeriche.IsNullOrZero(idservizio) == false && articolo.htlTipoServizio != "A")
                    {
                        Reparti rep = ListaReparti.First(x => x.Id == idreparto);

                        string messerr = "Il servizio " + articolo.Codice.Trim() + "-" + articolo.Descrizione.Trim() +
                                            " venduto nel reparto " + rep.Descrizione.Trim() + " non è collegato a nessun sottoconto" + Environment.NewLine;
                        // Under licence "301" the message is short and also carries the document
                        // type, date and number, plus the swComanda flag as S/N. It is appended
                        // every time, even if it repeats. Under any other licence the longer
                        // message is added only if ErroriEsporta does not already contain it.
                        if (InfoGlobali.LicenzaUso == "301")
                        {
                            string swComandastr = "N";
                            if (swComanda)
                                swComandastr = "S";
                            messerr = "Serv. " + articolo.Codice.Trim() + " - " + articolo.Descrizione.Trim() + " rep. " + rep.Descrizione.Trim() +
                                    " - " + CassaCorrente.TipoDocumento + "-" + CassaCorrente.DataDocumento.ToShortDateString() + "-" + CassaCorrente.NumeroDocumento.ToString()
                                        + " manca sottoconto(" + swComandastr + ")";
                            // A negative document total marks the message with " (annullo)".
                            if (CassaCorrente.TotaleDocumento < 0)
                                messerr += " (annullo)";
                            messerr += Environment.NewLine;
                            ErroriEsporta += messerr;
                        }//if (InfoGlobali.LicenzaUso == "301")
                        else
                        {
                            if (ErroriEsporta.Contains(messerr) == false)
                                ErroriEsporta += messerr;
                        }//else
                    }//if (FunzioniNumeriche.IsNullOrZero(idservizio) == false && articolo.htlTipoServizio!="A")

                    // When both databases are the same, the stored account id is turned into bridator
                    // code through ListaSottoconti. Otherwise the code is read directly from
                    // SottocontoSoggiorno.
                    if (RaccordoCorrente.swStessoDB == true && FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.IdSottocontoSoggiorno) == false)
                        Sottoconto = ListaSottoconti.FirstOrDefault(x => x.Id == RaccordoCorrente.IdSottocontoSoggiorno).Codice;
                    else
                        Sottoconto = (long)RaccordoCorrente.SottocontoSoggiorno;
                }//if (FunzioniNumeriche.IsNullOrZero(idservizio) == false)
                else
                {
                    // A line with no service id is posted with account 0 and extra type "A", the
                    // same marking the advance-payment branch applies below.
                    tipoextrasottoconto = "A";
                    Sottoconto = 0;
                }//else
            }//if (Sottoconto == 0)

            // The posting sign starts as SegnoControPartita. It switches to SegnoPartita only when
            // a gift account is configured; without one, both the account and the sign stay
            // unchanged.
            string SegnoControPartita_nomen = SegnoControPartita;
            if (swomaggio == true)
            {
                if (RaccordoCorrente.swStessoDB == true && FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.IdSottocontoOmaggio) == false)
                {
                    Sottoconto = ListaSottoconti.FirstOrDefault(x => x.Id == RaccordoCorrente.IdSottocontoOmaggio).Codice;
                    SegnoControPartita_nomen = SegnoPartita;
                }
                else
                {
                    if (FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.SottocontoOmaggio) == false)
                    {
                        Sottoconto = (long)RaccordoCorrente.SottocontoOmaggio;
                        SegnoControPartita_nomen = SegnoPartita;
                    }
                }
            }
            // An advance-payment line overrides everything chosen above, including the gift
            // account: the account becomes 0 and the extra type "A".
            if (swacconto == true)
            {
                tipoextrasottoconto = "A";
                Sottoconto = 0;
            }

            string CodiceIva2 = codiceiva;
            // When the hotel-services VAT flag is true, codiceiva is replaced by the fixed code
            // "10" for this posting.
            if (swcodiceivaservizialberghieri == true)
                CodiceIva2 = "10";
            // The posted amount is unit value times quantity. For example, 12.50 × 3 posts 37.50,
            // with the sign chosen above.
            AggiornoConto("G", CodiceIva2, Sottoconto, valore * quantita, SegnoControPartita_nomen, CodiceAppalto, CodiceCantiere, CodiceCentroCosto,
                            tipoextrasottoconto, swomaggio, "");

            return true;
        }//private bool AggiornaServizio(int? idservizio, string tiposervizio, string pasto, int? idreparto, string htltiposervizio, 

        /// <summary>
        /// Posts the use of an advance payment that was recorded on another cash document, read by
        /// idcassaacconti. Advances of type "ID" or "CP" produce no posting. Every posting uses
        /// account 0, extra type "U" and SegnoPartita, and carries a reference key built from the
        /// advance document.
        /// </summary>
        private void AggiornaUtilizzoAcconto(int? idcassaacconti, int iddettaglio, decimal? valore, string codiceiva)
        {
            // mag is the sign of valore, so valore * mag is its absolute value. For example, -110
            // gives mag = -1 and 110. A null valore fails the comparison and keeps mag = 1.
            int mag = 1;
            if (valore < 0)
                mag = -1;
            CassaAcconto ca = provider.LeggiCassaID(idcassaacconti);
            string AccontoStoricizzato = string.Empty;
            if ((ca.TipoDocumento != "ID" && ca.TipoDocumento != "CP"))
            {
                if (ca.TipoDocumento == "FT")
                {
                    string tipodoc = string.Empty;
                    string numdoc = LibreriaHotel.VarieHotel.FormaNumeroDocumentoFE(ca.IdStrutturaRicettiva, ca.NumeroDocumento, ca.Sezionale, ref tipodoc);
                    // The key is "F", then the four-digit year (ToString("0000")), then the
                    // electronic-invoice number from FormaNumeroDocumentoFE padded to 10
                    // characters.
                    AccontoStoricizzato = "F" + ca.DataDocumento.Year.ToString("0000") + Libreria.FunzioniStringhe.PadRight(numdoc, 10);
                }
                else
                {
                    // Any other advance type uses "S", then the year, then the fiscal number
                    // padded to 30 characters.
                    AccontoStoricizzato = "S" + ca.DataDocumento.Year.ToString("0000") + Libreria.FunzioniStringhe.PadRight(ca.NumeroFiscale, 30);
                }

                clcCentroCosto(RaccordoCorrente.swStessoDB, RaccordoCorrente.IdAppaltoCommessa, RaccordoCorrente.IdCantiere, RaccordoCorrente.IdCentroCosto,
                                                                RaccordoCorrente.CodiceAppaltoCommessa, RaccordoCorrente.CodiceCantiere, RaccordoCorrente.CodiceCentroCosto);

                // Adds up the VAT breakdown rows attached to this detail line (IdCassa ==
                // iddettaglio): taxable amounts here and tax amounts on the next line.
                decimal ivaacconto = CassaCorrente.ListaIvaAcconti.Where(x => x.IdCassa == iddettaglio).Sum(x => x.Imponibile);
                decimal impostaacconto = (decimal)CassaCorrente.ListaIvaAcconti.Where(x => x.IdCassa == iddettaglio).Sum(x => x.Imposta);
                decimal gruppoivaacconto = ivaacconto + impostaacconto;
                // The per-rate breakdown is used only when the gross total matches the advance
                // amount. For example, rows of 100 taxable and 10 tax give 110, which matches
                // valore -110 (110 once mag is applied). The Count check is on the whole list, so
                // if this detail has no rows the sum is 0 and matches only a zero value.
                if (CassaCorrente.ListaIvaAcconti.Count() != 0 && gruppoivaacconto == valore * mag)
                {
                    foreach (Cassaiva c in CassaCorrente.ListaIvaAcconti.Where(x => x.IdCassa == iddettaglio))
                    {
                        // One posting per VAT row, each signed with mag. For example, 100 + 10
                        // with mag = -1 posts -110 under that row's CodiceIva.
                        AggiornoConto("G", c.CodiceIva, 0, (c.Imponibile + Libreria.FunzioniNumeriche.ToDecimal(c.Imposta)) * mag, SegnoPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto,
                                        "U", false, AccontoStoricizzato);
                    }
                }//if (CassaCorrente.ListaIvaAcconti.Count()!=0 && gruppoivaacconto==valore*mag)
                else
                {
                    // When there is no breakdown or it does not match, a single posting uses the
                    // caller's codiceiva and the signed amount.
                    AggiornoConto("G", codiceiva, 0, valore * mag, SegnoPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto,
                                        "U", false, AccontoStoricizzato);
                }//else
            }//if ((ca.TipoDocumento!="ID" && ca.TipoDocumento != "CP")) 
        }//private void AggiornaUtilizzoAcconto
    }//public class AcquisizioneFrontOfficeVVM : INotifyPropertyChanged
}//namespace AcquisizioneFrontOffice.VVModel
