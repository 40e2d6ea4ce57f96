/*
 * Loads and saves payroll payslip data for an editing screen, mapping database entities to Model
 * objects with CopiaProprieta and writing edited models back. Each method opens its own
 * LibreriaDBContext inside a using block, so no context or tracked entity is shared between calls,
 * and callers only get detached Model copies. Saving a payslip goes through two contexts:
 * CancellaDatiCedolino first deletes and saves away the footer, TFR and body rows, and
 * AggiornaCedolino then updates the header and inserts fresh child rows built from the model.
 * AggiornaCedolino reads DatiTfr and VociCorpo without null checks, so the model must have them
 * set, as CaricaDatiCedolino does, before it is saved.
 */
using Libreria.Formule;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace ModificaCedolini.DataAccess
{
    public partial class ModificaCedoliniProvider
    {
        public ModificaCedoliniProvider()
        {
        }

        /// <summary>
        /// Returns the payslips of one business activity and one payslip type, ordered by hiring
        /// sequence number. Level and cost-centre fields are copied only when their values are
        /// non-empty, so otherwise the model keeps bridator defaults.
        /// </summary>
        public ObservableCollection<Model.Cedolini> GetCedolini(int idattivitaazienda, int idcedolinitipi)
        {
            // A fresh collection is filled here and then replaced by a sorted copy at the end, so
            // the caller never receives this instance.
            ObservableCollection<Model.Cedolini> cedolini = new ObservableCollection<Model.Cedolini>();
            cedolini.Clear();

            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // Only payslips whose variant belongs to the requested activity and whose type
                // matches are selected, and the employee's hiring number, name, qualification and
                // level are reached through the variant's navigation properties.
                var ricercacedolini = from Tced in BRIRAFEN.cedolini
                                      where Tced.IdCedoliniTipi == idcedolinitipi
                                      && Tced.rapportilavorovarianti.IdAziendeAttivita == idattivitaazienda
                                      select new
                                      {
                                          Cedolino = Tced,
                                          TipoCedolino = Tced.cedolinitipi,
                                          Variante = Tced.rapportilavorovarianti,
                                          ProgressivoAssunzione = Tced.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                                          RagionprineVane = Tced.rapportilavorovarianti.rapportilavoro.anagrafica.RagionprineVane,
                                          CodiceQualifica = Tced.rapportilavorovarianti.qualifiche.Codice,
                                          DescrizioneQualifica = BRIRAFEN.qualifiche.Where(qualifiche => qualifiche.Id == Tced.rapportilavorovarianti.IdQualifica).Select(qualifiche => qualifiche.Descrizione).FirstOrDefault(),
                                          CodiceLivello = Tced.rapportilavorovarianti.livelli.Codice,
                                          DescrizioneCentriCosto = BRIRAFEN.centricosto.Where(centricosto => centricosto.Id == Tced.rapportilavorovarianti.IdCentroCosto).Select(centricosto => centricosto.Descrizione).FirstOrDefault()
                                      };

                // The query runs here, so CopiaProprieta and the following assignments work on
                // in-memory objects.
                var listacedolini = ricercacedolini.ToList();

                foreach (var item in listacedolini)
                {
                    Model.Cedolini cedolino = new Model.Cedolini();
                    Libreria.GestioneDB.CopiaProprieta(item.Cedolino, cedolino);
                    // The three month values are taken from the payslip type and overwrite
                    // whatever CopiaProprieta copied for those properties.
                    cedolino.MeseFiscale = item.TipoCedolino.MeseFiscale;
                    cedolino.MeseCertificazione = item.TipoCedolino.MeseCertificazione;
                    cedolino.MeseCompetenza = item.TipoCedolino.MeseCompetenza;
                    cedolino.IdRapportoLavoro = item.Variante.IdRapportoLavoro;
                    cedolino.ProgressivoAssunzione = item.ProgressivoAssunzione;
                    cedolino.NomeDipendente = item.RagionprineVane;
                    cedolino.CodiceQualifica = item.CodiceQualifica;
                    cedolino.DescrizioneQualifica = item.DescrizioneQualifica;
                    if (!string.IsNullOrEmpty(item.CodiceLivello))
                        cedolino.CodiceLivello = item.CodiceLivello;
                    if (!string.IsNullOrEmpty(item.DescrizioneCentriCosto))
                        cedolino.CentroCosto = item.DescrizioneCentriCosto;
                    cedolini.Add(cedolino);
                }
            }

            // OrderBy is stable, so payslips with the same hiring number keep the order in which
            // the query returned them.
            ObservableCollection<Model.Cedolini> listacedolinioridnata = (new ObservableCollection<Model.Cedolini>(cedolini.OrderBy(o => o.ProgressivoAssunzione)));
            return listacedolinioridnata;
        }

        public ObservableCollection<Model.Aziendeattivita> CaricaAttivita(GestioneAnagrafica.Model.Aziende azienda)
        {
            ObservableCollection<Model.Aziendeattivita> attivitaazienda = new ObservableCollection<Model.Aziendeattivita>();

            // Comune lookups below use this list, which is read once before the query.
            var listacomuni = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;
            attivitaazienda.Clear();

            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // For each activity of the company, the first sede whose Id equals the activity Id
                // is projected with its patron-saint day and registry record, or null when there
                // is none.
                var ricercaattivitaazienda = from aziendeattivita in BRIRAFEN.aziendeattivita
                                             where aziendeattivita.IdAziende == azienda.Id
                                             select new
                                             {
                                                 attivita = aziendeattivita,
                                                 aziendesedi = BRIRAFEN.aziendesedi.Where(aziendesedi => aziendesedi.Id == aziendeattivita.Id).Select(aziendesedi => new
                                                 {
                                                     aziendesedi.GiornoPatrono,
                                                     aziendesedi.anagrafica
                                                 }).FirstOrDefault()
                                             };

                var listaattivita = ricercaattivitaazienda.ToList();

                foreach (var item in listaattivita)
                {
                    Model.Aziendeattivita attivita = new Model.Aziendeattivita();
                    Libreria.GestioneDB.CopiaProprieta(item.attivita, attivita);
                    // Every sede field is guarded by a null check on the projected sede, so an
                    // activity without a sede keeps the values copied from the activity itself.
                    if (item.aziendesedi != null && item.aziendesedi.GiornoPatrono.HasValue)
                        attivita.GiornoPatrono = item.aziendesedi.GiornoPatrono;
                    // The legal comune's cadastral code must be in the comune list, since First
                    // throws when no entry matches.
                    if (item.aziendesedi != null && item.aziendesedi.anagrafica.ComuneLegale != null)
                        attivita.ProvinciaSede = listacomuni.First(x => x.CodiceCatastale == item.aziendesedi.anagrafica.ComuneLegale).IdProvincia;
                    if (item.aziendesedi != null && item.aziendesedi.anagrafica.ComuneLegale != null)
                        attivita.LocalitaSedeLavoro = GestioneAnagrafica.Varie.DescrizioneComune(item.aziendesedi.anagrafica.ComuneLegale);
                    if (item.aziendesedi != null && item.aziendesedi.anagrafica.IndirizzoLegale != null)
                        attivita.IndirizzoSedeLavoro = item.aziendesedi.anagrafica.IndirizzoLegale;
                    attivitaazienda.Add(attivita);
                }
            }

            return attivitaazienda;
        }

        public ObservableCollection<Model.Cedolinitipi> CaricaCedolinitipi(int mese, int anno, string criteriocassa)
        {
            // Competence months are encoded as year times 100 plus month, so March 2024 becomes
            // 202403.
            int mesecompetenza = (anno * 100) + mese;
            ObservableCollection<Model.Cedolinitipi> cedoliniti = new ObservableCollection<Model.Cedolinitipi>();
            cedoliniti.Clear();

            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // The following month is capped at 12 and never wraps into the next year. For
                // December 2024 it stays 202412, not 202501, so a December payslip type gets the
                // same fiscal and certification month as bridator competence month.
                int meseM1 = mese + 1;
                if (meseM1 > 12)
                {
                    meseM1 = 12;
                }
                var mesem1 = (anno * 100) + meseM1;
                int mesecertificazione = 0;
                int mesefiscale = 0;
                // Criterion "C" moves both fiscal and certification month to the next month, "N"
                // moves only the fiscal month, and any other value keeps both on the competence
                // month; for March 2024 with "N" this gives fiscal 202404 and certification
                // 202403.
                if (criteriocassa == "C" || criteriocassa == "N")
                    mesefiscale = mesem1;
                else
                    mesefiscale = mesecompetenza;
                if (criteriocassa == "C")
                    mesecertificazione = mesem1;
                else
                    mesecertificazione = mesecompetenza;

                // The query loads every type for the competence month, whatever bridator fiscal and
                // certification months, so the returned list can include types built under a
                // different criterion.
                ObservableCollection<Libreria.Model.cedolinitipi> listacedolinitipi = new ObservableCollection<Libreria.Model.cedolinitipi>(BRIRAFEN.cedolinitipi.Where(x => x.MeseCompetenza == mesecompetenza));
                // A new type is created only when none of the loaded types has both the computed
                // certification and fiscal month.
                if (listacedolinitipi.Count(x => x.MeseCertificazione == mesecertificazione && x.MeseFiscale == mesefiscale) == 0)
                {
                    Libreria.Model.cedolinitipi cedolinitiponuovo = new Libreria.Model.cedolinitipi();
                    // The new type is an ordinary one (Tipo "O") described by the month name in
                    // upper case.
                    cedolinitiponuovo.Descrizione = Libreria.InfoGlobali.DescrizioneMese(mese, anno).ToUpper();
                    cedolinitiponuovo.MeseCompetenza = mesecompetenza;
                    cedolinitiponuovo.MeseFiscale = mesefiscale;
                    cedolinitiponuovo.MeseCertificazione = mesecertificazione;
                    cedolinitiponuovo.Tipo = "O";
                    BRIRAFEN.Add(cedolinitiponuovo);
                    // The save result is not checked. The new type is added to the list even if
                    // saving failed, in which case bridator Id stays unassigned.
                    Libreria.GestioneDB.Salvadati(BRIRAFEN);
                    listacedolinitipi.Add(cedolinitiponuovo);
                }

                // Every loaded type, plus any newly created one, is mapped to a Model copy in the
                // order the query returned them.
                foreach (Libreria.Model.cedolinitipi item in listacedolinitipi)
                {
                    Model.Cedolinitipi itemc = new Model.Cedolinitipi();
                    Libreria.GestioneDB.CopiaProprieta(item, itemc);
                    cedoliniti.Add(itemc);
                }
            }

            return cedoliniti;
        }

        internal ObservableCollection<Model.Vocipaga> CaricaVocipaga()
        {
            ObservableCollection<Model.Vocipaga> vocipaga = new ObservableCollection<Model.Vocipaga>();

            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // The query has no filter, so every pay item in the table is mapped, enumerated
                // directly while the context is open.
                var ricercavocipaga = from Tvoce in BRIRAFEN.vocipaga
                                      select Tvoce;

                foreach (var item in ricercavocipaga)
                {
                    Model.Vocipaga voce = new Model.Vocipaga();
                    Libreria.GestioneDB.CopiaProprieta(item, voce);
                    vocipaga.Add(voce);
                }
            }

            return vocipaga;
        }

        public Model.Dipendenti CaricaDipendente(int idcedolino, int mese, int anno)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // First throws if no payslip has this Id.
                var cedolino = BRIRAFEN.cedolini.First(x => x.Id == idcedolino);

                // The variant Id is read back through a query on the payslip's foreign key, and
                // FirstOrDefault gives 0 when no variant row exists; that value is passed on to
                // PrendiDatiDipendente with the month and year.
                var idvariante = BRIRAFEN.rapportilavorovarianti.Where(Trlv => Trlv.Id == cedolino.IdRapportoLavoroVarianti).Select(Trlv => Trlv.Id).FirstOrDefault();
                return PrendiDatiDipendente(idvariante, mese, anno);
            }
        }

        public Model.Dipendenti CaricaDipendente(Model.Dipendenti dipendente, int mese, int anno)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // The variant must exist, since its Id is read from the FirstOrDefault result
                // without a null check.
                var fvariante = BRIRAFEN.rapportilavorovarianti.Where(Trlv => Trlv.Id == dipendente.IdRapportolavoroVarianti).FirstOrDefault();

                return PrendiDatiDipendente(fvariante.Id, mese, anno);
            }
        }

        public void CaricaDatiCedolino(Model.Cedolini cedolinocorrente, Model.Dipendenti dipendente)
        {
            // Footer, TFR and body are replaced with empty objects before loading, so a payslip
            // that is not found, or has no child rows, ends up with empty ones rather than stale
            // data.
            cedolinocorrente.Piede = new Model.Cedolinipiede();
            cedolinocorrente.DatiTfr = new Model.Cedolinitfr();
            cedolinocorrente.VociCorpo = new ObservableCollection<Model.Cedolinicorpo>();

            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // One projection fetches the footer rows, TFR rows and body lines of the payslip,
                // each body line paired with its pay item.
                var ricercacedolino = BRIRAFEN.cedolini.Where(cedolini => cedolini.Id == cedolinocorrente.Id).Select(cedolini =>
                                        new
                                        {
                                            cedolinipiede = cedolini.cedolinipiede,
                                            cedolinitfr = cedolini.cedolinitfr,
                                            cedolinicorpo = cedolini.cedolinicorpo.Select(Tcorpo => new
                                            {
                                                corpo = Tcorpo,
                                                voce = Tcorpo.vocipaga
                                            })
                                        }).FirstOrDefault();

                if (ricercacedolino != null)
                {
                    // Only the first footer row and the first TFR row are copied into the model.
                    if (ricercacedolino.cedolinipiede.Count != 0)
                        Libreria.GestioneDB.CopiaProprieta(ricercacedolino.cedolinipiede.First(), cedolinocorrente.Piede);

                    if (ricercacedolino.cedolinitfr.Count != 0)
                    {
                        Libreria.GestioneDB.CopiaProprieta(ricercacedolino.cedolinitfr.First(), cedolinocorrente.DatiTfr);
                    }
                    // Body lines are ordered by Ordine and then by Id, so lines with the same
                    // Ordine keep their insertion order.
                    foreach (var item in ricercacedolino.cedolinicorpo.OrderBy(o => o.corpo.Ordine).ThenBy(t => t.corpo.Id))
                    {
                        Model.Cedolinicorpo itemc = new Model.Cedolinicorpo();
                        Libreria.GestioneDB.CopiaProprieta(item.corpo, itemc);
                        // Each body line gets its own Vocipaga copy, so editing it does not touch
                        // the list returned by CaricaVocipaga.
                        itemc.Voce = new Model.Vocipaga();
                        Libreria.GestioneDB.CopiaProprieta(item.voce, itemc.Voce);
                        cedolinocorrente.VociCorpo.Add(itemc);
                    }
                }
            }

        }

        internal bool AggiornaCedolino(Model.Dipendenti dipendentecorrente, Model.Cedolini cedolinocorrente)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {

                Libreria.Model.cedolini cedolino = null;
                // An existing payslip has its child rows deleted and saved in a separate context
                // before its header is reloaded here and overwritten from the model.
                if (cedolinocorrente.Id != 0)
                {
                    CancellaDatiCedolino(cedolinocorrente.Id);
                    cedolino = BRIRAFEN.cedolini.FirstOrDefault(z => z.Id == cedolinocorrente.Id);
                    Libreria.GestioneDB.CopiaProprieta(cedolinocorrente, cedolino);
                }
                else
                {
                    cedolino = new Libreria.Model.cedolini();
                    Libreria.GestioneDB.CopiaProprieta(cedolinocorrente, cedolino);
                    BRIRAFEN.cedolini.Add(cedolino);
                    // A new payslip is saved first so the database assigns its Id, which the child
                    // rows below need for IdCedolini; if that save fails nothing else is written.
                    if (Libreria.GestioneDB.Salvadati(BRIRAFEN) == false)
                        return false;
                    cedolinocorrente.Id = cedolino.Id;
                }

                // The footer is always inserted as a new row, with Id reset to 0 so the database
                // assigns a new key.
                Libreria.Model.cedolinipiede cedolinopiede = new Libreria.Model.cedolinipiede();
                Libreria.GestioneDB.CopiaProprieta(cedolinocorrente.Piede, cedolinopiede);
                cedolinopiede.IdCedolini = cedolinocorrente.Id;
                cedolinopiede.Id = 0;
                cedolino.cedolinipiede.Add(cedolinopiede);

                // A TFR row is written only when at least one of the five amounts, TfrErogato,
                // Anticipazioni, Acconti, AltreIndennita or IncentivoEsodo, is not null-or-zero
                // according to IsNullOrZero; otherwise the payslip is left without TFR data.
                if ((!Libreria.FunzioniNumeriche.IsNullOrZero(cedolinocorrente.DatiTfr.TfrErogato) || !Libreria.FunzioniNumeriche.IsNullOrZero(cedolinocorrente.DatiTfr.Anticipazioni) || !Libreria.FunzioniNumeriche.IsNullOrZero(cedolinocorrente.DatiTfr.Acconti) || !Libreria.FunzioniNumeriche.IsNullOrZero(cedolinocorrente.DatiTfr.AltreIndennita)) || !Libreria.FunzioniNumeriche.IsNullOrZero(cedolinocorrente.DatiTfr.IncentivoEsodo))
                {
                    Libreria.Model.cedolinitfr cedolinotfr = new Libreria.Model.cedolinitfr();
                    Libreria.GestioneDB.CopiaProprieta(cedolinocorrente.DatiTfr, cedolinotfr);
                    cedolinotfr.IdCedolini = cedolinocorrente.Id;
                    cedolinotfr.Id = 0;
                    cedolino.cedolinitfr.Add(cedolinotfr);
                }

                foreach (var itemc in cedolinocorrente.VociCorpo)
                {
                    // Body lines with no Tipo are stored as "M".
                    if (itemc.Tipo == null)
                        itemc.Tipo = "M";
                    // Because this payslip's body rows were already deleted, its old line Ids are
                    // no longer found, and such lines are inserted as new rows with Id reset to 0.
                    Libreria.Model.cedolinicorpo corpo = BRIRAFEN.cedolinicorpo.FirstOrDefault(x => x.Id == itemc.Id);
                    if (corpo == null)
                    {
                        corpo = new Libreria.Model.cedolinicorpo();
                        Libreria.GestioneDB.CopiaProprieta(itemc, corpo);
                        corpo.Id = 0;
                        cedolino.cedolinicorpo.Add(corpo);
                    }
                    else
                    {
                        Libreria.GestioneDB.CopiaProprieta(itemc, corpo);
                    }
                }
                // Footer, TFR and body lines are written in this single save; when it fails the
                // method returns false, although for an existing payslip the old child rows have
                // already been removed by the earlier save.
                if (Libreria.GestioneDB.Salvadati(BRIRAFEN) == false)
                    return false;
                if (cedolinocorrente.Id == 0)
                    cedolinocorrente.Id = cedolino.Id;
            }

            return true;
        }

        public bool CancellaCedolino(Model.Cedolini cedolinocorrente)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // CancellaDatiCedolino returns false when the payslip does not exist, so a missing
                // payslip returns false here before the header is looked up.
                if (CancellaDatiCedolino(cedolinocorrente.Id) == false)
                    return false;
                var cedolino = BRIRAFEN.cedolini.FirstOrDefault(z => z.Id == cedolinocorrente.Id);
                if (cedolino != null)
                {
                    // The header is removed only after its child rows have been deleted and saved
                    // in the other context.
                    BRIRAFEN.Remove(cedolino);
                    if (Libreria.GestioneDB.Salvadati(BRIRAFEN) == false)
                        return false;
                }
            }

            return true;
        }

        private bool CancellaDatiCedolino(int idcedolino)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // The three child collections are loaded in one projection, and a null result
                // means no payslip has this Id.
                var ricercacedolino = BRIRAFEN.cedolini.Where(cedolini => cedolini.Id == idcedolino).Select(cedolini =>
                                        new
                                        {
                                            cedolinipiede = cedolini.cedolinipiede,
                                            cedolinitfr = cedolini.cedolinitfr,
                                            cedolinicorpo = cedolini.cedolinicorpo
                                        }).FirstOrDefault();

                if (ricercacedolino == null)
                    return false;

                // Every footer, TFR and body row is marked for deletion, and one save at the end
                // removes them all and gives the method's result.
                foreach (var item in ricercacedolino.cedolinipiede)
                    BRIRAFEN.Remove(item);
                foreach (var item in ricercacedolino.cedolinitfr)
                    BRIRAFEN.Remove(item);
                foreach (var item in ricercacedolino.cedolinicorpo)
                    BRIRAFEN.Remove(item);
                return Libreria.GestioneDB.Salvadati(BRIRAFEN);
            }
        }

        internal ObservableCollection<Model.Ritenuteenti> CaricaRitenuteEnti()
        {
            ObservableCollection<Model.Ritenuteenti> listaritenuteenti = new ObservableCollection<Model.Ritenuteenti>();

            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // All withholding entities are loaded and mapped without filtering.
                var ricercaritenuteenti = from ritenuteenti in BRIRAFEN.ritenuteenti
                                          select ritenuteenti;

                foreach (var item in ricercaritenuteenti)
                {
                    Model.Ritenuteenti ritenuteenti = new Model.Ritenuteenti();
                    Libreria.GestioneDB.CopiaProprieta(item, ritenuteenti);
                    listaritenuteenti.Add(ritenuteenti);
                }
            }

            return listaritenuteenti;
        }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetCaricaCentriCosto()
        {
            // CaricaDati fills the generic table list from the cost-centre entity using a context
            // created inline, and the result is then sorted by description into a new collection.
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> listacentricosto = Libreria.GestioneDB.CaricaDati<Libreria.GestioneTabelle.Tabelle, Libreria.Model.centricosto>(new Libreria.DataContext.LibreriaDBContext());
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> listacentricostoridotta = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>((listacentricosto.OrderBy(o => o.Descrizione)));
            return listacentricostoridotta;
        }

        /// <summary>
        /// Null-aware addition: a null addend leaves the original value unchanged, even when it is
        /// null, and a null original counts as zero; (null, 5) gives 5, (3, null) gives 3 and
        /// (null, null) stays null.
        /// </summary>
        private decimal? AggiungiValore(decimal? valoreorigine, decimal? valoreinsomma)
        {
            if (valoreinsomma != null)
            {
                if (valoreorigine == null)
                    valoreorigine = 0;
                valoreorigine = valoreorigine + valoreinsomma;
            }

            return valoreorigine;
        }

        /// <summary>
        /// Same null handling as AggiungiValore but subtracting, so (null, 5) gives -5 and (4,
        /// null) stays 4.
        /// </summary>
        private decimal? SottraiValore(decimal? valoreorigine, decimal? valoreinsomma)
        {
            if (valoreinsomma != null)
            {
                if (valoreorigine == null)
                    valoreorigine = 0;
                valoreorigine = valoreorigine - valoreinsomma;
            }

            return valoreorigine;
        }

        public ObservableCollection<Model.Aziendeinailposizioni> GetPosizioniInail(int idazienda)
        {
            ObservableCollection<Model.Aziendeinailposizioni> posizioni = new ObservableCollection<Model.Aziendeinailposizioni>();

            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // An empty position with default values is always added first, so index 0 of the
                // result never comes from the database.
                posizioni.Add(new Model.Aziendeinailposizioni());
                // Positions are filtered through the company navigation property, and only Id,
                // description and tariff item are copied.
                foreach (var item in BRIRAFEN.aziendeinailposizioni.Where(x => x.aziende.Id == idazienda))
                {
                    Model.Aziendeinailposizioni Newitem = new Model.Aziendeinailposizioni() { Id = item.Id, Descrizione = item.Descrizione, VoceTariffa = item.VoceTariffa };
                    posizioni.Add(Newitem);
                }
            }
            return posizioni;
        }

        internal ObservableCollection<Model.Rapportilavorovarianti> GetVarianti(int idrapporto, int idvariantecedolino)
        {
            ObservableCollection<Model.Rapportilavorovarianti> posizioni = new ObservableCollection<Model.Rapportilavorovarianti>();

            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // All variants of the employment relationship are returned except the one the
                // payslip currently uses.
                foreach (var item in BRIRAFEN.rapportilavorovarianti.Where(rapportilavorovarianti => rapportilavorovarianti.IdRapportoLavoro == idrapporto && rapportilavorovarianti.Id != idvariantecedolino).Select(rapportilavorovarianti => new
                {
                    rapportilavorovarianti.Id,
                    rapportilavorovarianti.Decorrenza,
                    rapportilavorovarianti.qualifiche
                }))
                {
                    // Variants without a qualification get an empty string rather than null as
                    // their qualification description.
                    Model.Rapportilavorovarianti Newitem = new Model.Rapportilavorovarianti() { Id = item.Id, Decorrenza = item.Decorrenza, Qualifica = item.qualifiche != null ? item.qualifiche.Descrizione : string.Empty };
                    posizioni.Add(Newitem);
                }
            }
            return posizioni;
        }

        internal void CambiaVarianteCedolino(int idcedolino, int idvariante)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // When no payslip has this Id nothing is changed; otherwise only its variant
                // foreign key is updated and saved, and the save result is not returned to the
                // caller.
                var cedolino = BRIRAFEN.cedolini.FirstOrDefault(x => x.Id == idcedolino);

                if (cedolino != null)
                {
                    cedolino.IdRapportoLavoroVarianti = idvariante;
                    Libreria.GestioneDB.Salvadati(BRIRAFEN);
                }
            }
        }

        internal void CambiaCentroCosto(int idcedolino, int idcentrocosto)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // Works like CambiaVarianteCedolino but updates the cost-centre foreign key.
                var cedolino = BRIRAFEN.cedolini.FirstOrDefault(x => x.Id == idcedolino);

                if (cedolino != null)
                {
                    cedolino.IdCentroCosto = idcentrocosto;
                    Libreria.GestioneDB.Salvadati(BRIRAFEN);
                }
            }
        }

        /// <summary>
        /// Adds, by reflection, each int, int?, decimal and decimal? property of the origin to the
        /// same-named property of the destination; the origin must have a property with every such
        /// name, since GetProperty would otherwise return null.
        /// </summary>
        private void sommacampi(object origine, object destinazione)
        {
            foreach (var item in destinazione.GetType().GetProperties())
            {
                if (item.PropertyType == typeof(int) || item.PropertyType == typeof(int?) || item.PropertyType == typeof(decimal) || item.PropertyType == typeof(decimal?))
                {
                    // A null origin value is replaced by a boxed int 0, which the "as" casts below
                    // turn into 0 for int properties and into null, then 0 via "??", for decimal
                    // ones.
                    var valoreorigine = origine.GetType().GetProperty(item.Name).GetValue(origine, null) == null ? 0 : (origine.GetType().GetProperty(item.Name).GetValue(origine, null));
                    // A null destination value counts as 0, so the result is never null; for
                    // example a destination of 10.5 and an origin of 2 become 12.5. An origin
                    // value whose type differs from the destination's fails the "as" cast and is
                    // added as 0.
                    if (item.PropertyType == typeof(int) || item.PropertyType == typeof(int?))
                        item.SetValue(destinazione, ((((item.GetValue(destinazione, null) as int?) ?? 0) + ((valoreorigine as int?) ?? 0))), null);
                    else
                        item.SetValue(destinazione, ((((item.GetValue(destinazione, null) as decimal?) ?? 0) + ((valoreorigine as decimal?) ?? 0))), null);
                }
            }
        }

    }

}
