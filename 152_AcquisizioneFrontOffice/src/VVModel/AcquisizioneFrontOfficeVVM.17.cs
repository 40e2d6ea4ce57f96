/*
 * Turns the charges read for the current link configuration (RaccordoCorrente) and passage date
 * into warehouse unload rows in ListaAddebitiEsporta. For each charge it takes the article data,
 * applies any per-article overrides, and then searches RaccordoCorrente.ListaMovimenti for a rule
 * that supplies the unload deposit. It moves from exact matches to looser ones through department,
 * floor, resource and the product-group hierarchy. Cost codes are then resolved by a similar
 * chain, and quantity and price are copied. Charges that get a deposit code are exported, stamped
 * and saved through the provider; the others are appended to ErroriEsporta and logged. The caller
 * must load the lookup lists and start the Stopwatch, which is only read at the end to fill
 * TempoEsecuzione.
 */
using System;
using System.Linq;
using GestioneAnagrafica.Controlli;
using Model = AcquisizioneFrontOffice.Model;
using System.Diagnostics;
using System.Windows;
using AcquisizioneFrontOffice.EF;
using AcquisizioneFrontOffice.Controllers;
using AcquisizioneFrontOffice.Models;
using System.Collections.ObjectModel;
using System.ComponentModel;
using static Libreria.Chiamate;
using HotelModel = LibreriaHotel.Model;


namespace AcquisizioneFrontOffice.VVModel
{
    public partial class AcquisizioneFrontOfficeVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Depends on the lists ListaDocumentiMagazzino, ElencoServizi, ListaCamere, ListaReparti,
        /// ListaGruppiMerceologici, ListaRisorse and ListaDepositi being filled. Every lookup into
        /// them uses First, which throws InvalidOperationException when no element matches, so a
        /// single charge that refers to a missing id or code stops the whole export part-way.
        /// </summary>
        public void EsportaMagazzino(Stopwatch sw)
        {

            // ErroriEsporta is cleared here because the loop only appends to it with +=. Without
            // this reset, messages from an earlier run would stay in front of the new ones.
            TipoOperazione = "Esportazione";
            ErroriEsporta = string.Empty;
            // Runs before the charges are read and before any field of RaccordoCorrente is used
            // below.
            CompletamentoRaccordo(RaccordoCorrente);
            // Charges are read for the current configuration and DataPassaggio. Every later lookup
            // works one charge at a time against this list.
            ListaAddebiti = provider.LeggiAddebiti(RaccordoCorrente,DataPassaggio);
            // A new collection is created on each run, so the result holds only the rows produced
            // by this call.
            ListaAddebitiEsporta = new ObservableCollection<Model.AddebitiEsporta>();
            // The timestamp is taken once, before the loop, so every charge exported in this run
            // gets the same DataAcquisizione value.
            DataAcquisizione = DateTime.Now;
            foreach (Model.Addebiti itema in ListaAddebiti)
            {
                
                Model.AddebitiEsporta itemesp = new Model.AddebitiEsporta();
                itemesp.swStessoDB = RaccordoCorrente.swStessoDB;
                // CodiceAttivitaContabilizzazione is read with .Value, so a null value throws
                // InvalidOperationException on the first charge.
                itemesp.CodiceAttivita = RaccordoCorrente.CodiceAttivitaContabilizzazione.Value;

                // The document id takes precedence over the free-text code. With
                // IdDocumentoMagazzinoScarico = 5, the code of the document with Id 5 is used.
                // With null or zero, the text in DocumentoMagazzinoScarico is copied as it is.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.IdDocumentoMagazzinoScarico))
                    itemesp.CausaleScarico = ListaDocumentiMagazzino.First(x => x.Id == RaccordoCorrente.IdDocumentoMagazzinoScarico).Codice;
                else
                    itemesp.CausaleScarico = RaccordoCorrente.DocumentoMagazzinoScarico;


                // The charge's own sezionale is the default. A non-zero SezionaleCorrispettivi on
                // the configuration replaces it for every charge in the run.
                itemesp.Sezionale = itema.Sezionale;
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.SezionaleCorrispettivi))
                    itemesp.Sezionale = RaccordoCorrente.SezionaleCorrispettivi.Value;
                itemesp.DataErogazione = itema.DataErogazione;

                // The article found by IdServizi supplies the default code, producer and unit. Its
                // IdGruppoMerce is also the starting point of every product-group search below.
                LibreriaMagazzino.Model.Articoli articolo = ElencoServizi.First(x => x.Id == itema.IdServizi);
                itemesp.CodiceArticolo = articolo.Codice;
                itemesp.Produttore = articolo.Produttore;
                itemesp.UM = articolo.UnitaMisura;



                // A Tipo "A" row for this article can override the unit and the article code.
                // Later assignments win over earlier ones, so the order of the checks below sets
                // the priority.
                Model.Raccordihotelmovimenti raccordoarticolo = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                    x => (x.Tipo == "A") && (x.IdArticolo == itema.IdServizi));
                if (raccordoarticolo != null)
                {
                    // An id-based unit is looked up in the article's own ListaUnitaMisure. If
                    // CodiceUMScarico is also filled, that text is applied next and wins.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(raccordoarticolo.IdUMScarico))
                        itemesp.UM = articolo.ListaUnitaMisure.First(x => x.IdUnitaMisure == raccordoarticolo.IdUMScarico).Codice;

                    if (!string.IsNullOrEmpty(raccordoarticolo.CodiceUMScarico))
                        itemesp.UM = raccordoarticolo.CodiceUMScarico;


                    // A free-text ArticoloAcquisizione replaces the code and clears the producer.
                    // A non-zero IdArticoloAcquisizione is applied after it and wins, taking both
                    // code and producer from ElencoServizi.
                    if (!string.IsNullOrEmpty(raccordoarticolo.ArticoloAcquisizione))
                    {
                        itemesp.CodiceArticolo = raccordoarticolo.ArticoloAcquisizione;
                        itemesp.Produttore = string.Empty;
                    }
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(raccordoarticolo.IdArticoloAcquisizione))
                    {
                        LibreriaMagazzino.Model.Articoli articoloaddebito = ElencoServizi.First(x => x.Id == raccordoarticolo.IdArticoloAcquisizione);
                        itemesp.CodiceArticolo = articoloaddebito.Codice;
                        itemesp.Produttore = articoloaddebito.Produttore;
                    }
                }

                // Whether raccordoreparto ends up non-null decides whether the charge is exported
                // or reported as missing a link.
                Model.Raccordihotelmovimenti raccordoreparto = null;
                string messerrore = string.Empty;
                // piano stays 0 when the charge has no room, so every search guarded by
                // IsNullOrZero(piano) is skipped for such charges.
                int? piano = 0;
                if (!string.IsNullOrEmpty(itema.Camera))
                {
                    // The room code must exist in ListaCamere. Its Piano becomes the floor used in
                    // all floor-based matches.
                    Model.Risorse risorsa = ListaCamere.First(x => x.Codice == itema.Camera);
                    piano = risorsa.Piano;

                }

                //verifichiamo prima col reparto/gruppo merceologico/piano

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(itema.IdReparto) && !Libreria.FunzioniNumeriche.IsNullOrZero(piano))
                {
                    // This first attempt needs both a department and a floor. It tries department
                    // plus the article's own group plus floor, then department plus floor on rows
                    // with no group.
                    raccordoreparto = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                     x => (x.Tipo == "R" && x.IdReparto == itema.IdReparto &&
                     x.IdGruppoMerceologico == articolo.IdGruppoMerce &&
                     x.Piano == piano));

                    //verifichiamo col reparto/piano senza gruppo merceologico
                    if (raccordoreparto == null)
                        raccordoreparto = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                           x => (x.Tipo == "R" && x.IdReparto == itema.IdReparto &&
                           x.IdGruppoMerceologico == null &&
                           x.Piano == piano));

                    if (raccordoreparto != null)
                        messerrore = "reparto : " + ListaReparti.First(x => x.Id == itema.IdReparto).Descrizione;
                }

                // This runs only if the first attempt found nothing. It splits on
                // IdGestionePuntiAddebito: zero means a department-based search, non-zero means a
                // resource-based search.
                if (raccordoreparto == null)
                {
                    // Department branch order: group hierarchy with floor, group hierarchy with no
                    // floor, department plus floor, and then department alone. Resource branch
                    // order: resource plus article, resource plus group hierarchy, resource alone,
                    // and then Tipo "G" rows over the group hierarchy. Each step runs only while
                    // nothing has been found yet.
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(itema.IdGestionePuntiAddebito))
                    {
                        // A charge with neither department nor charge point gets no rule here, so
                        // it falls to the final else and is reported only if its department is
                        // listed.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(itema.IdReparto))
                        {
                            //cerchiamo il reparto/gruppo merceologico sulle gerarchie dei gruppi e piano
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(articolo.IdGruppoMerce))
                            {
                                // Hierarchy walk: start from the article's group and climb through
                                // IdParent until a row matches or a group has no parent. Example:
                                // group 12 with parent 4, and 4 with no parent, tries 12, then 4,
                                // then stops.
                                int idgrumerce = 0;
                                if (!Libreria.FunzioniNumeriche.IsNullOrZero(piano))
                                {
                                    // This walk with the floor runs only when the charge has a
                                    // floor.
                                    idgrumerce = articolo.IdGruppoMerce.Value;
                                    //scorriamo la gerarchia
                                    while (idgrumerce != 0)
                                    {
                                        raccordoreparto = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                                           x => (x.Tipo == "R" && x.IdReparto == itema.IdReparto &&
                                           x.IdGruppoMerceologico == idgrumerce && x.Piano == piano));

                                        // Setting idgrumerce to 0 is how the loop exits on a
                                        // match. raccordoreparto keeps the row that was found.
                                        if (raccordoreparto != null)
                                            idgrumerce = 0;
                                        else
                                        {
                                            // Every group along the chain must be present in
                                            // ListaGruppiMerceologici, otherwise First throws.
                                            LibreriaMagazzino.Model.GruppiMerceologici gru = ListaGruppiMerceologici.First(x => x.Id == idgrumerce);
                                            if (Libreria.FunzioniNumeriche.IsNullOrZero(gru.IdParent))
                                                idgrumerce = 0;
                                            else
                                                idgrumerce = gru.IdParent.Value;
                                        }

                                    }
                                }
                                //se non è stato trovato cerchiamo gli abbinamenti senza piano
                                if (raccordoreparto == null)
                                {
                                    // The same chain is walked again, this time matching only rows
                                    // whose Piano is null. It also covers charges with no floor,
                                    // for which the first walk was skipped.
                                    idgrumerce = articolo.IdGruppoMerce.Value;
                                    //scorriamo la gerarchia
                                    while (idgrumerce != 0)
                                    {
                                        raccordoreparto = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                                          x => (x.Tipo == "R" && x.IdReparto == itema.IdReparto &&
                                          x.IdGruppoMerceologico == idgrumerce && x.Piano == null));

                                        if (raccordoreparto != null)
                                            idgrumerce = 0;
                                        else
                                        {
                                            LibreriaMagazzino.Model.GruppiMerceologici gru = ListaGruppiMerceologici.First(x => x.Id == idgrumerce);
                                            if (Libreria.FunzioniNumeriche.IsNullOrZero(gru.IdParent))
                                                idgrumerce = 0;
                                            else
                                                idgrumerce = gru.IdParent.Value;
                                        }

                                    }
                                }
                            }

                            //se non è stato trovato un abbinamento reparto/gruppo merceologico cerchiamo solo il reparto/piano
                            if (raccordoreparto == null && !Libreria.FunzioniNumeriche.IsNullOrZero(piano))
                                raccordoreparto = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                       x => (x.Tipo == "R" && x.IdReparto == itema.IdReparto &&
                       x.IdGruppoMerceologico == null &&
                       x.Piano == piano));

                            //cerchiamo solo il reparto senza gruppo merceologico e senza piano
                            if (raccordoreparto == null)
                                raccordoreparto = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                       x => (x.Tipo == "R" && x.IdReparto == itema.IdReparto &&
                       x.IdGruppoMerceologico == null &&
                       x.Piano == null));

                            if (raccordoreparto != null)
                                messerrore = "reparto : " + ListaReparti.First(x => x.Id == itema.IdReparto).Descrizione;
                        }
                    }
                    else //utilizzo dei punti addebito
                    {
                        //verifichiamo il codice risorsa/articolo
                        raccordoreparto = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                            x => (x.Tipo == "S" && x.IdRisorse == itema.IdRisorsa &&
                             x.IdArticolo == articolo.Id &&
                             x.IdGruppoMerceologico == null));

                        //cerchiamo la risorsa/gruppo merceologico sulle gerarchie dei gruppi e senza articolo
                        if (raccordoreparto == null && !Libreria.FunzioniNumeriche.IsNullOrZero(articolo.IdGruppoMerce))
                        {
                            // Resource rows in this walk must have IdArticolo null, so
                            // article-specific rows are matched only by the exact lookup just
                            // above.
                            int idgrumerce = articolo.IdGruppoMerce.Value;
                            //scorriamo la gerarchia
                            while (idgrumerce != 0)
                            {
                                // The match uses the charge's IdRisorsa and each group id in turn,
                                // from the article's group up to the root.
                                raccordoreparto = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                                    x => (x.Tipo == "S" && x.IdRisorse == itema.IdRisorsa &&
                                    x.IdGruppoMerceologico == idgrumerce &&
                                    x.IdArticolo == null));

                                if (raccordoreparto != null)
                                    idgrumerce = 0;
                                else
                                {
                                    LibreriaMagazzino.Model.GruppiMerceologici gru = ListaGruppiMerceologici.First(x => x.Id == idgrumerce);
                                    if (Libreria.FunzioniNumeriche.IsNullOrZero(gru.IdParent))
                                        idgrumerce = 0;
                                    else
                                        idgrumerce = gru.IdParent.Value;
                                }

                            }
                        }

                        //cerchiamo il codice risorsa senza articolo e senza gruppo merceologico
                        if (raccordoreparto == null)
                            raccordoreparto = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                            x => (x.Tipo == "S" && x.IdRisorse == itema.IdRisorsa &&
                            x.IdArticolo == null &&
                            x.IdGruppoMerceologico == null));

                        //ora cerchiamo il gruppo merceologico sulle gerarchie
                        if (raccordoreparto == null && !Libreria.FunzioniNumeriche.IsNullOrZero(articolo.IdGruppoMerce))
                        {
                            // The last fallback of the resource branch walks the group hierarchy
                            // again, this time on Tipo "G" rows.
                            int idgrumerce = articolo.IdGruppoMerce.Value;
                            //scorriamo la gerarchia
                            while (idgrumerce != 0)
                            {
                                // Tipo "G" rows are matched on the product group alone. Neither
                                // resource nor department is checked, so such a row applies to any
                                // charge point.
                                raccordoreparto = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                                    x => (x.Tipo == "G" &&
                                    x.IdGruppoMerceologico == idgrumerce));

                                if (raccordoreparto != null)
                                    idgrumerce = 0;
                                else
                                {
                                    LibreriaMagazzino.Model.GruppiMerceologici gru = ListaGruppiMerceologici.First(x => x.Id == idgrumerce);
                                    if (Libreria.FunzioniNumeriche.IsNullOrZero(gru.IdParent))
                                        idgrumerce = 0;
                                    else
                                        idgrumerce = gru.IdParent.Value;
                                }

                            }
                        }

                        messerrore = "risorsa : " + ListaRisorse.First(x => x.Id == itema.IdRisorsa).Descrizione;
                        
                    }
                }

                // The rule found above gives only the deposit. Cost codes are resolved separately,
                // so they can come from a different row.
                if (raccordoreparto != null)
                {
                    string codiceappaltocommessa = string.Empty;
                    string codicecantiere = string.Empty;
                    string codicecentrocosto = string.Empty;

                    // The Tipo "A" row for the article is checked first for AppaltoCommessa,
                    // Cantiere and CentroCosto.
                    Model.Raccordihotelmovimenti rigaabbinamento = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                    x => (x.Tipo == "A" && x.IdArticolo == itema.IdServizi));
                    if (rigaabbinamento != null)
                    {
                        codiceappaltocommessa = rigaabbinamento.AppaltoCommessa;
                        codicecantiere = rigaabbinamento.Cantiere;
                        codicecentrocosto = rigaabbinamento.CentroCosto;
                    }


                    // The three codes are treated as one set. Further searches run only while all
                    // three are empty, and each match copies all three from the same row, so codes
                    // from different rows are never mixed.
                    if (string.IsNullOrEmpty(codiceappaltocommessa) && string.IsNullOrEmpty(codicecantiere) &&
                        string.IsNullOrEmpty(codicecentrocosto))
                    {


                        //cerchiamo l'abbinamento reparto/gruppomcerceologico/piano
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(piano))
                        {
                            // This floor-based search uses only the article's exact group and does
                            // not walk the hierarchy. In the department branch its result is read
                            // at the assignment of codes further down.
                            rigaabbinamento = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                           x => (x.Tipo == "R" && x.IdReparto == itema.IdReparto &&
                           x.IdGruppoMerceologico == articolo.IdGruppoMerce &&
                           x.Piano == piano));

                            if (rigaabbinamento == null)
                                rigaabbinamento = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                           x => (x.Tipo == "R" && x.IdReparto == itema.IdReparto &&
                           x.IdGruppoMerceologico == null &&
                           x.Piano == piano));

                        }

                        // The same split on IdGestionePuntiAddebito as in the rule search.
                        if (Libreria.FunzioniNumeriche.IsNullOrZero(itema.IdGestionePuntiAddebito))
                        {
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(itema.IdReparto))
                            {
                                // Without a floor match it tries department plus exact group with
                                // no floor, and then department alone with no group and no floor.
                                if (rigaabbinamento == null)
                                    rigaabbinamento = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                                        x => (x.Tipo == "R" && x.IdReparto == itema.IdReparto &&
                                        x.IdGruppoMerceologico == articolo.IdGruppoMerce &&
                                        x.Piano == null));

                                if (rigaabbinamento == null)
                                    rigaabbinamento = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                                        x => (x.Tipo == "R" && x.IdReparto == itema.IdReparto &&
                                        x.IdGruppoMerceologico == null &&
                                        x.Piano == null));

                                if (rigaabbinamento != null)
                                {
                                    codiceappaltocommessa = rigaabbinamento.AppaltoCommessa;
                                    codicecantiere = rigaabbinamento.Cantiere;
                                    codicecentrocosto = rigaabbinamento.CentroCosto;
                                }
                            }
                        }
                        else //utilizzo dei punti addebito
                        {
                            // Resource chain for cost codes: resource plus exact group with no
                            // article, resource alone, a Tipo "G" row for the exact group, and
                            // then the department of the resource itself.
                            Model.Raccordihotelmovimenti rigacollegamento = null;
                            if (string.IsNullOrEmpty(codiceappaltocommessa) && string.IsNullOrEmpty(codicecantiere) &&
                            string.IsNullOrEmpty(codicecentrocosto))
                            {
                                rigacollegamento = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                             x => (x.Tipo == "S" && x.IdGruppoMerceologico == articolo.IdGruppoMerce &&
                                x.IdRisorse == itema.IdRisorsa &&
                                x.IdArticolo == null));

                                if (rigacollegamento != null)
                                {
                                    codiceappaltocommessa = rigacollegamento.AppaltoCommessa;
                                    codicecantiere = rigacollegamento.Cantiere;
                                    codicecentrocosto = rigacollegamento.CentroCosto;
                                }
                            }

                            if (string.IsNullOrEmpty(codiceappaltocommessa) && string.IsNullOrEmpty(codicecantiere) &&
                                 string.IsNullOrEmpty(codicecentrocosto))
                            {
                                rigacollegamento = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                               x => (x.Tipo == "S" && x.IdRisorse == itema.IdRisorsa &&
                                  x.IdArticolo == null &&
                                  x.IdGruppoMerceologico == null));

                                if (rigacollegamento != null)
                                {
                                    codiceappaltocommessa = rigacollegamento.AppaltoCommessa;
                                    codicecantiere = rigacollegamento.Cantiere;
                                    codicecentrocosto = rigacollegamento.CentroCosto;
                                }
                            }

                            if (string.IsNullOrEmpty(codiceappaltocommessa) && string.IsNullOrEmpty(codicecantiere) &&
                                 string.IsNullOrEmpty(codicecentrocosto))
                            {
                                rigacollegamento = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                                 x => (x.Tipo == "G" &&
                                  x.IdGruppoMerceologico == articolo.IdGruppoMerce));

                                if (rigacollegamento != null)
                                {
                                    codiceappaltocommessa = rigacollegamento.AppaltoCommessa;
                                    codicecantiere = rigacollegamento.Cantiere;
                                    codicecentrocosto = rigacollegamento.CentroCosto;
                                }
                            }

                            // This last fallback needs a non-zero IdRisorsa. It takes the
                            // department from the resource record, not from the charge, and
                            // accepts only the plain department row with no group and no floor.
                            if (string.IsNullOrEmpty(codiceappaltocommessa) && string.IsNullOrEmpty(codicecantiere) &&
                                 string.IsNullOrEmpty(codicecentrocosto) && 
                                 !Libreria.FunzioniNumeriche.IsNullOrZero(itema.IdRisorsa))
                            {
                                Model.Risorse risorsa = ListaRisorse.First(x => x.Id == itema.IdRisorsa);
                                rigacollegamento = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                                 x => (x.Tipo == "R" && x.IdReparto ==
                                 risorsa.IdReparto &&
                                 x.IdGruppoMerceologico == null &&
                                 x.Piano==null));

                                if (rigacollegamento != null)
                                {
                                    codiceappaltocommessa = rigacollegamento.AppaltoCommessa;
                                    codicecantiere = rigacollegamento.Cantiere;
                                    codicecentrocosto = rigacollegamento.CentroCosto;
                                }
                            }
                        }
                    }

                    // The codes remain string.Empty when no row supplied them.
                    itemesp.CodiceAppaltoCommessa = codiceappaltocommessa;
                    itemesp.CodiceCantiere = codicecantiere;
                    itemesp.CodiceCentroCosto = codicecentrocosto;

                    // The deposit code is stored in CodiceReparto. The id in IdDepositoScarico is
                    // resolved through ListaDepositi first, and a filled CodiceDepositoScarico is
                    // applied after it and wins.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(raccordoreparto.IdDepositoScarico))
                        itemesp.CodiceReparto = ListaDepositi.First(x => x.Id == raccordoreparto.IdDepositoScarico).Codice;

                    if (!string.IsNullOrEmpty(raccordoreparto.CodiceDepositoScarico))
                        itemesp.CodiceReparto = raccordoreparto.CodiceDepositoScarico;


                    // Quantity and unit price come straight from the charge unless it is marked as
                    // half portions.
                    itemesp.Quantita = itema.Quantita;

                    itemesp.PrezzoUnitario = itema.Valore;
                    // For half portions the quantity is halved and the price doubled, both rounded
                    // to 2 decimals. Example: 3 at 4.50 becomes 1.5 at 9.00, and the total of
                    // 13.50 is unchanged.
                    if (itema.swMezzePorzioni == true)
                    {
                        itemesp.Quantita = Libreria.FunzioniNumeriche.Arrotonda(itemesp.Quantita / 2, 2);
                        itemesp.PrezzoUnitario = Libreria.FunzioniNumeriche.Arrotonda(itemesp.PrezzoUnitario * 2, 2);
                    }
                    itemesp.Sconto = itema.Sconto;
                    // A row is exported only when a deposit code was resolved. Only exported
                    // charges receive DataAcquisizione and are written back through
                    // AggiornaAddebiti.
                    if (!string.IsNullOrEmpty(itemesp.CodiceReparto))
                    {
                        ListaAddebitiEsporta.Add(itemesp);
                        itema.DataAcquisizione = DataAcquisizione;
                        provider.AggiornaAddebiti(itema);
                    }
                    else
                    {
                        // The message has the charge date, department description, and trimmed
                        // article code and description. DataAddebito is read with .Value, and the
                        // department must exist in ListaReparti.
                        string messerrori = "Manca collegamento " + itema.DataAddebito.Value.ToShortDateString() + " " +
                            ListaReparti.First(x => x.Id == itema.IdReparto).Descrizione + " " +
                            articolo.Codice.TrimEnd() + " " + articolo.Descrizione.TrimEnd() + Environment.NewLine;

                        ErroriEsporta += messerrori + Environment.NewLine;
                        // The same text is logged under the operation name "Acq-Magazzino", so the
                        // log and ErroriEsporta carry matching entries.
                        Libreria.Varie.RegistraLogOperazione("Acq-Magazzino", messerrori);

                    }
                }
                else
                {
                    // With no warehouse rule at all, a charge is reported only when bridator department
                    // is in ListaReparti. Charges without a known department are left out of the
                    // export with no message.
                    if (ListaReparti.FirstOrDefault(x => x.Id == itema.IdReparto) != null)
                    {
                        // Uses the same message format as the missing-deposit case, so both cases
                        // look the same in ErroriEsporta and in the log.
                        string messerrori = "Manca collegamento " + itema.DataAddebito.Value.ToShortDateString() + " " +
                            ListaReparti.First(x => x.Id == itema.IdReparto).Descrizione + " " +
                            articolo.Codice.TrimEnd() + " " + articolo.Descrizione.TrimEnd() + Environment.NewLine;

                        ErroriEsporta += messerrori + Environment.NewLine;
                        Libreria.Varie.RegistraLogOperazione("Acq-Magazzino", messerrori);
                    }
                }
            }

            // The elapsed time is formatted as hh:mm:ss with two digits each, for example 1 h 2
            // min 5 s becomes "01:02:05". TimeSpan.Hours only covers 0 to 23, so whole days are
            // not shown, and the stopwatch is read here but not stopped.
            TempoEsecuzione = string.Format("{0:D2}:{1:D2}:{2:D2}", sw.Elapsed.Hours, sw.Elapsed.Minutes, sw.Elapsed.Seconds);
        }
    }
}
