using CalcoloCedolini.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Libreria.Provider;
using LibreriaPaghe.CalcolaMinimi.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace CalcoloCedolini.DataAccess
{
    public partial class CalcoloCedoliniProvider
    {
        /// <summary>
        /// Metodo della chiamata
        /// </summary>
        public int AggiornaSuperminimo(Dipendenti dipendente, DateTime datainiziomese, ElementiRetributivi elemento)
        {
            int idrapportovariante = dipendente.IdRapportolavoroVarianti;

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                var rlv = dbcontext.rapportilavorovarianti.Where(rapportilavorovarianti => rapportilavorovarianti.Id == dipendente.Rapportolavorovarianti.Id)
                                                          .Select(rapportilavorovarianti =>
                                                          new
                                                          {
                                                              rapportilavorovarianti,
                                                              rapportilavorovarianti.valoripaga
                                                          }).FirstOrDefault();

                // If the current variant already starts on the first day of the month, bridator value
                // is edited in place. Otherwise the variant is split: the old one closes the day
                // before and a new one starts on that date.
                if (rlv.rapportilavorovarianti.Decorrenza == datainiziomese)
                {
                    //devo aggiornare il superminimo assorbibile (se esiste)
                    valoripaga valorepaga = rlv.valoripaga.FirstOrDefault((valorepaga) => valorepaga.IdElemento == elemento.Id);

                    if (valorepaga != null)
                    {
                        // An in-place edit happens only if the user confirms; with No, or with no
                        // matching pay value, nothing changes and no save is called.
                        if (MessageBox.Show("Aggiorno il superminimo assorbibile?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                            valorepaga.Valore = elemento.ValoreMensile;
                    }
                }
                else
                {
                    //devo fare coda
                    rlv.rapportilavorovarianti.DataFine = datainiziomese.AddDays(-1);

                    rapportilavorovarianti rlvnuovo = new rapportilavorovarianti();

                    Rapportilavorovarianti rlvclone = new Rapportilavorovarianti();

                    // The source row is copied into a detached object first, so that the new
                    // entity can be filled from it after it has been added to the context.
                    Libreria.GestioneDB.CopiaProprieta(rlv.rapportilavorovarianti, rlvclone);

                    rlvnuovo.IdRapportoLavoro = rlv.rapportilavorovarianti.IdRapportoLavoro;
                    rlvnuovo.Id = 0;

                    dbcontext.Add(rlvnuovo);
                    // The copy also brings over the source Id, so Id is reset to zero again after
                    // it, and the new variant starts open-ended from the month start.
                    Libreria.GestioneDB.CopiaProprieta(rlvclone, rlvnuovo);
                    rlvnuovo.Id = 0;
                    rlvnuovo.Decorrenza = datainiziomese;
                    rlvnuovo.DataFine = null;

                    ObservableCollection<Valoripaga> list = new ObservableCollection<Valoripaga>();

                    // Existing pay values are read from the old variant's id, because it is still
                    // the same row; the copies are tied to the new variant and take bridator start
                    // date.
                    foreach (var valorepaga in dbcontext.valoripaga.Where(z => z.IdRapporto == rlv.rapportilavorovarianti.Id))
                    {
                        Valoripaga valorepagaclone = new Valoripaga();
                        Libreria.GestioneDB.CopiaProprieta(valorepaga, valorepagaclone);
                        // The new variant's Id is still zero before SaveChanges, so this key and
                        // the one set for the bodies below are not final; the rows are also
                        // attached through the navigation collections.
                        valorepagaclone.IdRapporto = rlvnuovo.Id;
                        valorepagaclone.Decorrenza = rlvnuovo.Decorrenza;
                        list.Add(valorepagaclone);
                    }

                    foreach (Valoripaga valorepaga in list)
                    {
                        var valoripaga = new valoripaga();
                        Libreria.GestioneDB.CopiaProprieta(valorepaga, valoripaga);
                        // Each copied pay value gets Id zero so it is inserted as a new row rather
                        // than matching the source.
                        valoripaga.Id = 0;
                        rlvnuovo.valoripaga.Add(valoripaga);
                    }

                    foreach (var concepto in dbcontext.rapportipelrelixnti.Where(z => z.IdRapportilavorovarianti == rlv.rapportilavorovarianti.Id))
                    {
                        var rapportipelrelixnti = new rapportipelrelixnti();
                        rapportipelrelixnti.IdRitenuta = concepto.IdRitenuta;
                        rapportipelrelixnti.IdRapportilavorovarianti = rlvnuovo.Id;
                        rlvnuovo.rapportipelrelixnti.Add(rapportipelrelixnti);
                    }

                    // The caller's employee object is refreshed with the new variant's fields,
                    // which here are still the unsaved ones.
                    Libreria.GestioneDB.CopiaProprieta(rlvnuovo, dipendente.Rapportolavorovarianti);

                    dbcontext.SaveChanges();

                    // After the first save the new variant has bridator real Id, so bridator copied pay
                    // value for this element can be found and updated.
                    var valoripaga1 = dbcontext.valoripaga.FirstOrDefault(z => z.IdRapporto == rlvnuovo.Id && z.IdElemento == elemento.Id);

                    if (valoripaga1 != null)
                        valoripaga1.Valore = elemento.ValoreMensile;

                    dbcontext.SaveChanges();

                    // The caller gets the new variant's id when a split happened, otherwise the id
                    // the employee already had.
                    idrapportovariante = rlvnuovo.Id;

                    MessageBox.Show("Aggiornato superminimo assorbibile!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
                return idrapportovariante;
            }
        }

        public void AggiornaDataTerminePrevista(int idrapportilavoro, DateTime datalicenziamento)
        {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // With no matching employment record this returns null and the next line throws.
                var rapportilavoro = dbcontext.rapportilavoro.FirstOrDefault(z => z.Id == idrapportilavoro);

                rapportilavoro.DataLicenziamento = datalicenziamento;

                Libreria.GestioneDB.Salvadati(dbcontext);
            }
        }

        public ObservableCollection<Cedolinidmag> GetCedoliniDmag(int idcedolino)
        {
            ObservableCollection<Cedolinidmag> Cedolinidmag = new ObservableCollection<Cedolinidmag>();

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                foreach (var cedolinidmag in dbcontext.cedolinidmag.Where(z => z.cedolini.Id == idcedolino))
                {
                    Cedolinidmag cedolinidmagnuovo = new Cedolinidmag();
                    Libreria.GestioneDB.CopiaProprieta(cedolinidmag, cedolinidmagnuovo);
                    Cedolinidmag.Add(cedolinidmagnuovo);
                }
            }
            return Cedolinidmag;
        }

        internal void CambiaTipoElaborazione(int idcedolino, int idcedolinotipo)
        {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // First throws when no payslip has this id.
                var cedolino = dbcontext.cedolini.First(x => x.Id == idcedolino);

                cedolino.IdCedoliniTipi = idcedolinotipo;

                Libreria.GestioneDB.Salvadati(dbcontext);
            }
        }

        private ObservableCollection<Rapportilavoroprecedenti> CaricaRapportiPrecedenti(int idanagrafica, int idazienda, int anno)
        {
            DateTime inizioanno = new DateTime(anno, 1, 1);
            DateTime fineanno = new DateTime(anno, 12, 31);

            ObservableCollection<Rapportilavoroprecedenti> rapportilavoroprecedenti = new ObservableCollection<Rapportilavoroprecedenti>();

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                foreach (var rapportilavoroprecedente in dbcontext.rapportilavoroprecedenti.Where(x => x.IdAnagrafica == idanagrafica
                                                                                                  && x.IdAzienda == idazienda
                                                                                                  && x.DataLicenziamento >= inizioanno
                                                                                                  && x.DataLicenziamento <= fineanno))
                {
                    Rapportilavoroprecedenti rapportilavoroprecedente1 = new Rapportilavoroprecedenti();

                    Libreria.GestioneDB.CopiaProprieta(rapportilavoroprecedente, rapportilavoroprecedente1);

                    rapportilavoroprecedenti.Add(rapportilavoroprecedente1);
                }
            }
            return rapportilavoroprecedenti;
        }

        internal string GetNotaWeb(int idrapporto, int MeseCorrente, int AnnoCorrente)
        {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // Notes are keyed by employment record, month and year; with no note an empty
                // string is returned and nothing is prefixed.
                var nota = dbcontext.noteweb.FirstOrDefault(x => x.IdRapportoLavoro == idrapporto && x.Mese == MeseCorrente && x.Anno == AnnoCorrente);

                if (nota == null)
                {
                    return string.Empty;
                }
                else
                {
                    return "NOTA : " + nota.Nota.ToUpper();
                }
            }
        }

        internal bool ConteggioCedolini(int anno)
        {
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);

            bool ok = true;

            int NumeroCedoliniAnnui = 0;

            int NumeroCedoliniGenerati = 0;

            int Tolleranza = 0;

            using (LibreriaSystemContext dbcontext = new LibreriaSystemContext())
            {
                // Reads the licensed yearly quantity for module 4 under this licence; with no row
                // or no quantity, quota and tolerance both stay zero.
                var moduliattivianno = dbcontext.moduliattivianno.Include("moduliattivi").FirstOrDefault(x => x.moduliattivi.LicenzaUso == LicenzaUso
                                                                                                                && x.moduliattivi.IdModulo == 4
                                                                                                                && x.Anno == anno);
                if (moduliattivianno != null)
                {
                    if (moduliattivianno.Quantita != null)
                    {
                        NumeroCedoliniAnnui = moduliattivianno.Quantita.Value;

                        // Tolerance is 10% above the quota, truncated: 95 gives 104.
                        Tolleranza = (int)(NumeroCedoliniAnnui * 1.1M);
                    }
                }
            }

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // MeseCompetenza is read as year times 100 plus month, so dividing by 100 yields
                // the year, for example 202403 gives 2024.
                NumeroCedoliniGenerati = dbcontext.cedolini.Where(Tced => Tced.cedolinitipi.MeseCompetenza / 100 == anno).Count();
            }

            // Above the quota but within the tolerance only a warning is shown and true is still
            // returned; only going past the tolerance returns false.
            if (NumeroCedoliniGenerati > NumeroCedoliniAnnui)
            {
                if (NumeroCedoliniGenerati > Tolleranza)
                {
                    MessageBox.Show($"ATTENZIONE! Superato il numero massimo di cedolini annui!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);

                    ok = false;
                }
                else
                {
                    MessageBox.Show($"ATTENZIONE! Superamento del numero massimo di cedolini annui concordati!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                }
            }
            return ok;
        }

        /// <summary>
        /// Carica l'imponibilemalattia del mese precedente
        /// </summary>
        public decimal? CaricaImponibileMalattiaMesePrecedente(int idrapportolavoro, int mesecompetenza)
        {

            decimal? ImponibileMalattiaPrecedente = null;

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // Takes one footer value per payslip for that record and month; a payslip without
                // a footer contributes null.
                var  cedolini = dbcontext.cedolini.Where(Tced => Tced.rapportilavorovarianti.IdRapportoLavoro == idrapportolavoro
                                                                                      && Tced.cedolinitipi.MeseCompetenza == mesecompetenza)
                                                                                      .Select(Tced => new
                {
                    ImponibileMalattia = Tced.cedolinipiede.FirstOrDefault().ImponibileMalattia
                }).ToList();

                // Sum skips nulls, so with no payslips the result is zero, not null, even though
                // null is the starting value.
                ImponibileMalattiaPrecedente = cedolini.Sum(z => z.ImponibileMalattia);
                
            };

            return ImponibileMalattiaPrecedente;
        }
    }
}
