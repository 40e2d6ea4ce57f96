#pragma warning disable 1591

using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;

namespace BasiCalcoloInail.DataAccess
{
    /// <summary>
    /// Tutti i dati di accesso al programma
    /// </summary>
    public class BasiCalcoloInailProvider
    {
        public ObservableCollection<BasiCalcoloInail.Model.Aziende> CaricaAziende()
        {
            ObservableCollection<BasiCalcoloInail.Model.Aziende> aziende = new ObservableCollection<Model.Aziende>();
            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {
                // Wait up to 300 seconds, because this query brings back every company together
                // with all bridator related tables in one go.
                db.Database.SetCommandTimeout(300);

                // Every navigation that the copy below reads has to be listed here; a relation
                // left out would not be loaded, so bridator list would come out empty.
                foreach (var azienda in db.aziende
                    .Include("anagrafica")
                    .Include("aziendedatiannuali")
                    .Include("aziendeinailposizioni")
                    .Include("aziendeinailposizioni.aziendeinailposizionianno")
                    .Include("aziendeinailposizioni.aziendeinailartigiani")
                    .Include("aziendeinailposizioni.aziendeinailartigiani.aziendeinailartigianianno")
                    .Include("aziendeinailposizioni.aziendeinailcontributi"))
                {
                    BasiCalcoloInail.Model.Aziende model = new Model.Aziende();
                    model.Id = azienda.Id;
                    // Expects each company to have a registry row; a company without one would
                    // throw here.
                    model.CodiceFiscale = azienda.anagrafica.CodiceFiscale;
                    model.Codice = azienda.Codice;
                    model.RagionprineVane = azienda.anagrafica.RagionprineVane;
                    model.InailSede = azienda.InailSede;
                    model.InailNumero = azienda.InailNumero;
                    model.InailControCodice = azienda.InailControCodice;

                    // The lists are always created, even when empty, so the screen never has to
                    // check for null.
                    model.ListaPosizioni = new ObservableCollection<Model.Aziendeinailposizioni>();
                    model.DatiAnnuali = new ObservableCollection<Model.Aziendedatiannuali>();
                    // Dati Annuali
                    foreach (var x in azienda.aziendedatiannuali)
                    {
                        Model.Aziendedatiannuali ada = new Model.Aziendedatiannuali();
                        Libreria.GestioneDB.CopiaProprieta(x, ada);
                        model.DatiAnnuali.Add(ada);
                    }

                    foreach (var posizione in azienda.aziendeinailposizioni)
                    {
                        Model.Aziendeinailposizioni pos = new Model.Aziendeinailposizioni();
                        Libreria.GestioneDB.CopiaProprieta(posizione, pos);

                        pos.DatiAnnuali = new ObservableCollection<Model.Aziendeinailposizionianno>();
                        foreach (var x in posizione.aziendeinailposizionianno)
                        {
                            Model.Aziendeinailposizionianno phass = new Model.Aziendeinailposizionianno();
                            Libreria.GestioneDB.CopiaProprieta(x, phass);
                            pos.DatiAnnuali.Add(phass);
                        }

                        pos.DatiArtigiani = new ObservableCollection<Model.Aziendeinailartigiani>();
                        foreach (var x in posizione.aziendeinailartigiani)
                        {
                            Model.Aziendeinailartigiani art = new Model.Aziendeinailartigiani();
                            Libreria.GestioneDB.CopiaProprieta(x, art);
                            foreach (var Artigianoanno in x.aziendeinailartigianianno)
                            {
                                Model.Aziendeinailartigianianno artianno = new Model.Aziendeinailartigianianno();
                                Libreria.GestioneDB.CopiaProprieta(Artigianoanno, artianno);
                                // Nothing here creates this list, so the model has to set it up in
                                // bridator constructor.
                                art.DatiAnnuali.Add(artianno);
                            }
                            pos.DatiArtigiani.Add(art);
                        }

                        pos.DatiContributi = new ObservableCollection<Model.Aziendeinailcontributi>();
                        foreach (var x in posizione.aziendeinailcontributi)
                        {
                            Model.Aziendeinailcontributi con = new Model.Aziendeinailcontributi();
                            Libreria.GestioneDB.CopiaProprieta(x, con);
                            pos.DatiContributi.Add(con);
                        }
                        model.ListaPosizioni.Add(pos);
                    }
                    aziende.Add(model);
                }
            }

            return aziende;
        }


        /// <summary>
        /// Saves only the records flagged as changed, then deletes positions that are empty and
        /// have no tariff code. Each record is saved on bridator own, so a failure partway through
        /// leaves the earlier rows already written.
        /// </summary>
        internal void Aggiorna(ObservableCollection<Model.Aziende> listaaziende)
        {
            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {
                // Salvataggio dati inserite o modificate
                foreach (var azienda in listaaziende)
                {
                    // Dati annuali
                    foreach (var ada in azienda.DatiAnnuali.Where(x => x.swAggiornato))
                    {
                        Libreria.Model.aziendedatiannuali newada = null;
                        // An Id of zero means a new row; any other Id must already exist,
                        // otherwise First throws.
                        if (ada.Id == 0)
                            newada = new Libreria.Model.aziendedatiannuali();
                        else
                            newada = db.aziendedatiannuali.First(x => x.Id == ada.Id);

                        // The model's values are copied onto the tracked entity, so whatever the
                        // copy carries across is what gets written.
                        Libreria.GestioneDB.CopiaProprieta(ada, newada);
                        if (ada.Id == 0)
                            db.aziendedatiannuali.Add(newada);
                        Libreria.GestioneDB.Salvadati(db);
                    }

                    foreach (var posizioni in azienda.ListaPosizioni)
                    {
                        // A new position is inserted even when it has no changed flag, because bridator
                        // child rows cannot be saved without bridator Id.
                        if (posizioni.Id == 0)
                        {
                            Libreria.Model.aziendeinailposizioni nuovaposizione = new Libreria.Model.aziendeinailposizioni();
                            Libreria.GestioneDB.CopiaProprieta(posizioni, nuovaposizione);
                            db.aziendeinailposizioni.Add(nuovaposizione);
                            Libreria.GestioneDB.Salvadati(db);
                            // The position is saved on bridator own first so the database assigns bridator
                            // Id; the child rows below need that Id as their parent key, and
                            // writing it back to the model keeps a later save from inserting the
                            // same position again.
                            posizioni.Id = nuovaposizione.Id;
                        }

                        // Dati Annuali
                        foreach (var datianno in posizioni.DatiAnnuali.Where(x => x.swAggiornato))
                        {
                            Libreria.Model.aziendeinailposizionianno nuovodatianno = null;
                            if (datianno.Id == 0)
                                nuovodatianno = new Libreria.Model.aziendeinailposizionianno();
                            else
                                nuovodatianno = db.aziendeinailposizionianno.First(x => x.Id == datianno.Id);
                            // Aggiorno il riferimento alla posizione ad ogni salvataggio
                            if (nuovodatianno.IdInailPosizioni == 0)
                                nuovodatianno.IdInailPosizioni = posizioni.Id;

                            Libreria.GestioneDB.CopiaProprieta(datianno, nuovodatianno);
                            if (datianno.Id == 0)
                                db.aziendeinailposizionianno.Add(nuovodatianno);
                            Libreria.GestioneDB.Salvadati(db);
                        }

                        // Artigiani
                        foreach (var artigiano in posizioni.DatiArtigiani.Where(x => x.swAggiornato))
                        {
                            Libreria.Model.aziendeinailartigiani newartigiano = null;
                            if (artigiano.Id == 0)
                                newartigiano = new Libreria.Model.aziendeinailartigiani();
                            else
                                newartigiano = db.aziendeinailartigiani.First(x => x.Id == artigiano.Id);

                            // Aggiorno il riferimento alla posizione ad ogni salvataggio
                            artigiano.IdInailPosizioni = posizioni.Id;
                            Libreria.GestioneDB.CopiaProprieta(artigiano, newartigiano);
                            if (artigiano.Id == 0)
                                db.aziendeinailartigiani.Add(newartigiano);
                            Libreria.GestioneDB.Salvadati(db);

                            foreach (var artigianoanno in artigiano.DatiAnnuali.Where(x => x.swAggiornato))
                            {
                                Libreria.Model.aziendeinailartigianianno newartigianoanno = null;
                                if (artigianoanno.Id == 0)
                                    newartigianoanno = new Libreria.Model.aziendeinailartigianianno();
                                else
                                    newartigianoanno = db.aziendeinailartigianianno.First(x => x.Id == artigianoanno.Id);

                                Libreria.GestioneDB.CopiaProprieta(artigianoanno, newartigianoanno);
                                // The parent key is taken from the saved entity rather than the
                                // model, because a new self-employed worker only gets bridator Id from
                                // the save just above.
                                newartigianoanno.IdInailArtigiani = newartigiano.Id;
                                if (artigianoanno.Id == 0)
                                    db.aziendeinailartigianianno.Add(newartigianoanno);
                                Libreria.GestioneDB.Salvadati(db);
                            }
                        }

                        // Contributi
                        foreach (var contributo in posizioni.DatiContributi.Where(x => x.swAggiornato))
                        {
                            Libreria.Model.aziendeinailcontributi newcontributo = null;
                            if (contributo.Id == 0)
                                newcontributo = new Libreria.Model.aziendeinailcontributi();
                            else
                                newcontributo = db.aziendeinailcontributi.First(x => x.Id == contributo.Id);

                            // Aggiorno il riferimento alla posizione ad ogni salvataggio
                            if (contributo.IdInailPosizioni == 0)
                                contributo.IdInailPosizioni = posizioni.Id;

                            Libreria.GestioneDB.CopiaProprieta(contributo, newcontributo);
                            if (contributo.Id == 0)
                                db.aziendeinailcontributi.Add(newcontributo);
                            Libreria.GestioneDB.Salvadati(db);
                        }
                    }
                }
                // Cancello le posizioni inail dove non ci sono artigiani  ne' contributi inail, ne' dati annuali ne' cedolini associati
                // e dove la voce di tariffa non e' stata inserita
                var elenco = db.aziendeinailposizioni
                    .Where(Tpos => Tpos.VoceTariffa == null || Tpos.VoceTariffa == 0)
                    .Select(Tpos => new
                    {
                        Id = Tpos.Id,
                        Artigiani = Tpos.aziendeinailartigiani.Count(),
                        Contributi = Tpos.aziendeinailcontributi.Count(),
                        Rapporti = Tpos.rapportilavorovarianti.Count(),
                        Datiannuali = Tpos.aziendeinailposizionianno.Count(),
                        Cedolini = Tpos.cedolini.Count(),
                        Inail10sm = Tpos.inail10sm.Count()
                    }).ToList();

                // Cancello
                foreach (var item in elenco.Where(x => x.Artigiani == 0 && x.Contributi == 0 && x.Rapporti == 0 && x.Datiannuali == 0 && x.Cedolini == 0 && x.Inail10sm == 0))
                {
                    // The row is fetched again by Id because the query above only returned counts.
                    // If it has been deleted in the meantime, it is skipped.
                    var posizione = db.aziendeinailposizioni.FirstOrDefault(x => x.Id == item.Id);
                    if (posizione != null)
                        db.aziendeinailposizioni.Remove(posizione);
                }
                // Deletions are written together in a single save, after all the inserts and
                // updates above have already been saved one by one.
                db.SaveChanges();
            }

        }

        /// <summary>
        /// Writes only the two tariff codes to the stored position. If the Id is not found, nothing
        /// happens.
        /// </summary>
        internal void AggiornaVoce2000(Model.Aziendeinailposizioni posizione)
        {
            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {
                var pos = db.aziendeinailposizioni.FirstOrDefault(x => x.Id == posizione.Id);
                if (pos != null)
                {
                    pos.VoceTariffa2000 = posizione.VoceTariffa2000;
                    pos.VoceTariffa = posizione.VoceTariffa;
                    db.SaveChanges();
                }
            }
        }
    }
}
#pragma warning restore 1591
