using ProprietaGlobaliLibreria;
using CalcoloCedolini.Logica;
using CalcoloCedolini.Model;
using GestioneTabelle;
using Libreria;
using Libreria.ClassiComuni;
using Libreria.DataContext;
using Libreria.GestioneFiles;
using Libreria.Logica;
using Main;
using Microsoft.EntityFrameworkCore;
using Microsoft.Win32;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows;
using Tabelle = Libreria.GestioneTabelle.Tabelle;

namespace CalcoloCedolini.DataAccess
{
    public partial class CalcoloCedoliniProvider
    {
        #region GESTIONI RITENUTE
        internal ObservableCollection<CalcoloCedolini.Model.Ritenuteenti> CaricaRitenuteEnti()
        {
            ObservableCollection<CalcoloCedolini.Model.Ritenuteenti> lista = new ObservableCollection<CalcoloCedolini.Model.Ritenuteenti>();

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                var query = ctx.ritenuteenti
                                .Select(ritenuteenti => new
                                {
                                    ritenuteenti,
                                    ritenutecontributi = ritenuteenti.ritenutecontributi
                                });

                foreach (var item in query)
                {
                    CalcoloCedolini.Model.Ritenuteenti voce = new Model.Ritenuteenti();
                    // Header fields are copied by property name. The contribution rows loaded in
                    // the same projection become the nested list.
                    GestioneDB.CopiaProprieta(item.ritenuteenti, voce);
                    voce.Contributi = new ObservableCollection<Model.Ritenutecontributi>();
                    foreach (Libreria.Model.ritenutecontributi contributi in item.ritenutecontributi)
                    {
                        Model.Ritenutecontributi contributivoce = new Model.Ritenutecontributi();
                        GestioneDB.CopiaProprieta(contributi, contributivoce);
                        voce.Contributi.Add(contributivoce);
                    }
                    lista.Add(voce);
                }
            }
            return lista;
        }


        internal ObservableCollection<CalcoloCedolini.Model.Enpalstestata> CaricaRitenuteEnpals()
        {
            ObservableCollection<CalcoloCedolini.Model.Enpalstestata> lista = new ObservableCollection<CalcoloCedolini.Model.Enpalstestata>();

            CalcoloCedolini.Model.Enpalstestata enpalstestata;
            CalcoloCedolini.Model.Enpalscontributi enpalscontributi;

            using (LibreriaFilesContext ctx = new LibreriaFilesContext())
            {
                foreach (Libreria.Model.enpalstestata item in ctx.enpalstestata)
                {
                    enpalstestata = new Model.Enpalstestata();
                    GestioneDB.CopiaProprieta(item, enpalstestata);
                    enpalstestata.Contributi = new ObservableCollection<Model.Enpalscontributi>();
                    lista.Add(enpalstestata);
                }

                foreach (CalcoloCedolini.Model.Enpalstestata ente in lista)
                {
                    ente.Contributi = new ObservableCollection<Model.Enpalscontributi>();
                    // Contribution rows are attached to each header by matching year. Headers
                    // sharing a year get the same rows.
                    foreach (Libreria.Model.enpalscontributi item in ctx.enpalscontributi.Where(x => x.Anno == ente.Anno))
                    {
                        enpalscontributi = new Model.Enpalscontributi();
                        GestioneDB.CopiaProprieta(item, enpalscontributi);
                        ente.Contributi.Add(enpalscontributi);
                    }
                }
            }
            return lista;
        }



        #endregion



        #region SITUAZIONE RETRIBUTIVA

        internal ObservableCollection<CalcoloCedolini.Model.Elementiretributivi> CaricaElementiRetributivi()
        {
            ObservableCollection<CalcoloCedolini.Model.Elementiretributivi> lista = new ObservableCollection<CalcoloCedolini.Model.Elementiretributivi>();

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                foreach (Libreria.Model.elementiretributivi item in ctx.elementiretributivi)
                {
                    CalcoloCedolini.Model.Elementiretributivi voce = new CalcoloCedolini.Model.Elementiretributivi();
                    GestioneDB.CopiaProprieta(item, voce);
                    lista.Add(voce);
                }
            }
            return lista;
        }
        #endregion

        #region TABELLE COMUNI
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetCaricaCentriCosto()
        {
            // Cost centres are mapped by property name into the generic Id/Code/Description table
            // rows.
            return GestioneDB.CaricaDati<Libreria.GestioneTabelle.Tabelle, Libreria.Model.centricosto>(new LibreriaDBContext());
        }

        #endregion

        #region GESTIONE 730
        public void Correggi730(ObservableCollection<Cedolinipiede> listaverifica730, ref ObservableCollection<Correzioni730> listacorrezioni730)
        {
            Cedolinipiede scheda730 = listaverifica730.First();
            // The ratio of deductions to gross pay is truncated, not rounded, to six decimals. For
            // example, 0.1234567 becomes 0.123456. First() throws on an empty list, and a zero or
            // null CompetenzeLorde cannot produce a ratio.
            decimal percentuale = Math.Truncate((decimal)(scheda730.Trattenute / scheda730.CompetenzeLorde) * 1000000) /
                1000000;



            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {


                foreach (Cedolinipiede item in listaverifica730)
                {
                    // Each credit field of every slip footer is corrected with the same ratio,
                    // taken from the first footer of the list.
                    CorreggiDato730(item.Id, "AFCreditoIrpef", percentuale, ref listacorrezioni730);
                    CorreggiDato730(item.Id, "AFCreditoIrpefConiuge", percentuale, ref listacorrezioni730);
                    CorreggiDato730(item.Id, "AFCreditoIrpefRegionale", percentuale, ref listacorrezioni730);
                    CorreggiDato730(item.Id, "AFCreditoIrpefRegionaleConiuge", percentuale, ref listacorrezioni730);
                    CorreggiDato730(item.Id, "AFCreditoIrpefComunale", percentuale, ref listacorrezioni730);
                    CorreggiDato730(item.Id, "AFCreditoIrpefComunaleConiuge", percentuale, ref listacorrezioni730);
                    CorreggiDato730(item.Id, "AFCreditoCedolareSecca", percentuale, ref listacorrezioni730);
                    CorreggiDato730(item.Id, "AFCreditoCedolareSeccaConiuge", percentuale, ref listacorrezioni730);
                }


            }

        }




        private void CorreggiDato730(string campo)
        {
        }

        /// <summary>
        /// The amount is scaled by the ratio and truncated to cents. For example, 123.456 × 0.5 =
        /// 61.728 becomes 61.72. A null or zero amount returns 0, not null.
        /// </summary>
        private decimal? CorreggiValore730(decimal? importo, decimal percentuale)
        {
            decimal? risultato = 0;
            if (importo != null && importo != 0)
            {
                risultato = Math.Truncate((decimal)importo * percentuale * 100) / 100;

            }
            return risultato;
        }
        /// <summary>
        /// A null addend leaves the original unchanged, even if it is null. A null original with a
        /// non-null addend is treated as 0.
        /// </summary>
        private decimal? AggiungiValore(decimal? valoreorigine, decimal? valoreinsomma)
        {
            if (valoreinsomma != null)
            {
                if (valoreorigine == null)
                {
                    valoreorigine = 0;

                }
                valoreorigine = valoreorigine + (decimal)valoreinsomma;
            }
            return valoreorigine;
        }
        /// <summary>
        /// This follows the same null rules as AggiungiValore, but subtracts. A null original minus
        /// 5 gives -5.
        /// </summary>
        private decimal? SottraiValore(decimal? valoreorigine, decimal? valoreinsomma)
        {
            if (valoreinsomma != null)
            {
                if (valoreorigine == null)
                {
                    valoreorigine = 0;

                }
                valoreorigine = valoreorigine - (decimal)valoreinsomma;
            }
            return valoreorigine;
        }
        #endregion

        internal ObservableCollection<Tabelle> GetCommesse(int idcassaedile, int idazienda, int idcedolino, int mesecompetenza)
        {

            // mesecompetenza is read as year × 100 + month. The competence date is the first of
            // that month, and a month part outside 1–12 makes the DateTime constructor throw.
            DateTime datacompetenza = new DateTime(mesecompetenza / 100, mesecompetenza % 100, 1);
            ObservableCollection<Tabelle> listacommesse = new ObservableCollection<Tabelle>();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // mostra tutti i cantieri tranne quelli non di pertinenza di questo mese nello stato 4 senza alcun cedolino
                IQueryable<Libreria.Model.aziendeappaltocommessa> query = ctx.aziendeappaltocommessa.Where(comm => 
                comm.aziendeenti.IdCasseEdili == idcassaedile && comm.aziendeenti.aziende.Id == idazienda &&
                 ((comm.Situazione != "4") || comm.cedolinicommesse.FirstOrDefault(x => (x.cedolini.Id == idcedolino) || (comm.Situazione == "4" && comm.SituazioneData >= datacompetenza)) != null));
                foreach (var item in query)
                {
                    listacommesse.Add(new Tabelle() {Id=item.Id, Codice = item.CodiceCantiere.ToString(), Descrizione = item.Descrizione });
                }
                return listacommesse;
            }

        }
        internal ObservableCollection<Tabelle> GetCommesseCoobbligato(int idazienda)
        {
            ObservableCollection<Tabelle> listacommesse = new ObservableCollection<Tabelle>();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Only jobs of contracts flagged as joint-liability for this company are returned,
                // whatever their state.
                IQueryable<Libreria.Model.aziendeappaltocommessa> query = ctx.aziendeappaltocommessa.Where(comm => comm.aziendeappalto.swCoobbligato == true && comm.aziendeappalto.aziende.Id == idazienda);

                foreach (var item in query)
                {
                    listacommesse.Add(new Tabelle() { Id = item.Id, Codice = item.CodiceCantiere.ToString(), Descrizione = item.Descrizione });
                }
                return listacommesse;
            }

        }

        public ObservableCollection< CalcoloCedolini.Model.Cedolinicommesse> GetCedoliniCommesse(int idcedolino)
        {
            ObservableCollection<CalcoloCedolini.Model.Cedolinicommesse> listacommesse = new ObservableCollection<Model.Cedolinicommesse>();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The job description is projected in the same query, so each line does not need a
                // separate lookup of bridator job.
                var query = ctx.cedolinicommesse.Where(cedocommesse => cedocommesse.IdCedolini == idcedolino).
                    Select(cedocommesse => new {
                        cedocommesse,
                        descrizionecommessa= cedocommesse.aziendeappaltocommessa.Descrizione

                    });
                foreach (var item in query)
                {
                    listacommesse.Add(new CalcoloCedolini.Model.Cedolinicommesse()
                    {
                        Id = item.cedocommesse.Id,
                        AccantonamentoFerie = item.cedocommesse.AccantonamentoFerie,
                        Commessa = item.descrizionecommessa,
                        AccantonamentoGNF = item.cedocommesse.AccantonamentoGNF,
                        IdCedolini = item.cedocommesse.IdCedolini,
                        IdCommessa = item.cedocommesse.IdCommessa,
                        ImponibileContributivo = item.cedocommesse.ImponibileContributivo,
                        ImponibileGNF = item.cedocommesse.ImponibileGNF,
                        OreFestivita = item.cedocommesse.OreFestivita,
                        OreOrdinarie = item.cedocommesse.OreOrdinarie,
                        ImponibilprineVane = item.cedocommesse.ImponibilprineVane,
                        swCantierePrevalente = item.cedocommesse.swCantierePrevalente
                    });
                }
                return listacommesse;
            }

        }

        public CalcoloCedolini.Model.Scatti LeggiScatti(CalcoloCedolini.Model.Dipendenti dipendente)
        {
            CalcoloCedolini.Model.Scatti scatto = new Scatti();
            Libreria.Model.dgpaghe dgpaghe;
            Libreria.Model.livelli livelli;
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                dgpaghe = ctx.dgpaghe.FirstOrDefault();
                // Without a configured increment pay element no increment can be posted. The user
                // is told where to set it, and null is returned.
                if (dgpaghe == null || dgpaghe.ElementoScatti.IsNullOrZero())
                {
                    MessageBox.Show("Attenzione verificare l'elemento scatti in Opzioni-Dati Generali-Modulo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return null;
                }


                // A missing level, or a level without amount, maximum or interval, means no
                // increment applies. The caller receives null with no message.
                livelli = ctx.livelli.FirstOrDefault(z => z.Id == dipendente.Rapportolavorovarianti.IdLivello);
                if (livelli == null)
                {
                    return null;
                }

                if (!livelli.ImportoScatto.IsNullOrZero() && !livelli.MaxScatti.IsNullOrZero() && !livelli.IntervalloScatti.IsNullOrZero())
                {
                    // legge lo scatto solo se ha scatti disponibili
                    if (dipendente.Rapportolavorovarianti.NumeroScattiMaturati.IsNullOrZero() || (byte)dipendente.Rapportolavorovarianti.NumeroScattiMaturati< livelli.MaxScatti)
                    {
                        scatto.ImportoScatto = livelli.ImportoScatto;
                        scatto.MaxScatti = livelli.MaxScatti;
                        scatto.IntervalloScatti = livelli.IntervalloScatti;
                        // Value is safe here because the check above rejected a null element.
                        scatto.IdElementoScatti = dgpaghe.ElementoScatti.Value;

                    }
                    else // ha raggiunto i numero max di scatti
                    {
                        return null;
                    }
                }
                else
                {
                    return null;
                }
            }
            return scatto;

        }


        public int AggiornaScatti(CalcoloCedolini.Model.Dipendenti dipendente, DateTime datainiziomese, CalcoloCedolini.Model.Scatti scatto)
        {
            int nuovorapporto = 0;

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {

                Libreria.Model.rapportilavorovarianti rlv = ctx.rapportilavorovarianti.FirstOrDefault(z => z.Id == dipendente.Rapportolavorovarianti.Id);
                // A variant that already starts on this month's first day is reused rather than
                // duplicated. In that case no data is copied and only bridator increment fields and pay
                // values are updated below.
                Libreria.Model.rapportilavorovarianti rlvnuovo = ctx.rapportilavorovarianti.FirstOrDefault(z => z.rapportilavoro.Id == dipendente.RapportoLavoro.Id && z.Decorrenza == datainiziomese);
                if (rlvnuovo == null) // significa che non ha una variante nello stesso mese quindi crea 
                {
                    // The current variant is closed on the day before the month start, so the old
                    // and new periods do not overlap. A new variant starting on the 1st ends the
                    // old one on the last day of the previous month.
                    rlv.DataFine = datainiziomese.AddDays(-1);
                    rlvnuovo = new Libreria.Model.rapportilavorovarianti();

                    // Snapshot the current variant into a model object first. Bridator values are
                    // copied onto the new entity only after it is added to the context, so the
                    // original entity is never reused or reattached.
                    Rapportilavorovarianti variante = new Rapportilavorovarianti(); GestioneDB.CopiaProprieta(rlv, variante);
                    //copia dati dalla variante originale senza propagarla quindi fa tutto a mano
                    rlvnuovo.IdRapportoLavoro = rlv.IdRapportoLavoro;
                    rlvnuovo.Id = 0;
                    
                    ctx.Add(rlvnuovo);
                    GestioneDB.CopiaProprieta(variante, rlvnuovo);
                    // CopiaProprieta brought over the old variant's Id, so it is reset to 0 again.
                    // That way the database assigns a new key on insert instead of colliding with
                    // the existing row.
                    rlvnuovo.Id = 0;
                   
                    rlvnuovo.Decorrenza = datainiziomese;
                    rlvnuovo.DataFine = null;
                    ObservableCollection<Valoripaga> listavociretributive = new ObservableCollection<Valoripaga>();
                    // The pay values of the old variant are copied with the new start date, so the
                    // new variant starts with the same pay as the old one.
                    foreach (Libreria.Model.valoripaga item in ctx.valoripaga.Where(z => z.IdRapporto == rlv.Id))
                    {
                        Valoripaga vocevalori = new Valoripaga(); GestioneDB.CopiaProprieta(item, vocevalori);
                        // rlvnuovo.Id is still 0 here because nothing has been saved yet. The link
                        // that takes effect is the navigation add below, which EF Core resolves to
                        // the real key on SaveChanges.
                        vocevalori.IdRapporto = rlvnuovo.Id;
                        vocevalori.Decorrenza = rlvnuovo.Decorrenza;
                        listavociretributive.Add(vocevalori);
                    }
                    foreach (Valoripaga item in listavociretributive)
                    {
                        Libreria.Model.valoripaga valore = new Libreria.Model.valoripaga();
                        GestioneDB.CopiaProprieta<Valoripaga, Libreria.Model.valoripaga>(item, valore);
                        valore.Id = 0;
                        valore.IdRapporto = rlvnuovo.Id;
                        // Adding through the navigation collection lets EF Core fill IdRapporto
                        // when the new variant is inserted.
                        rlvnuovo.valoripaga.Add(valore);
                    }
                    //copia la tabella rapporti lavoro enti 
                    foreach (Libreria.Model.rapportipelrelixnti item in ctx.rapportipelrelixnti.Where(z => z.IdRapportilavorovarianti == rlv.Id))
                    {
                        Libreria.Model.rapportipelrelixnti rapportoente = new Libreria.Model.rapportipelrelixnti();
                        rapportoente.IdRitenuta = item.IdRitenuta;
                        rapportoente.IdRapportilavorovarianti = rlvnuovo.Id;
                        rapportoente.Id = 0;
                        rlvnuovo.rapportipelrelixnti.Add(rapportoente);
                    }
                    // These agricultural fields are set explicitly from the old variant after the
                    // generic copy.
                    rlvnuovo.AreaAgricoli = rlv.AreaAgricoli;
                    rlvnuovo.CategoriaContrattualeAgricoli = rlv.CategoriaContrattualeAgricoli;
                    rlvnuovo.LivelloAgricoli = rlv.LivelloAgricoli;
                    rlvnuovo.TipoContrattoAgricoli = rlv.TipoContrattoAgricoli;
                }

                // The next increment date moves forward from the employee's current date by the
                // level's interval in months. With an interval of 24, the next date falls two
                // years later. The HasValue of DataProssimoScatto is assumed.
                rlvnuovo.DataProssimoScatto = dipendente.Rapportolavorovarianti.DataProssimoScatto.Value.AddMonths((int)scatto.IntervalloScatti);
                if (rlvnuovo.NumeroScattiMaturati.IsNullOrZero())
                    rlvnuovo.NumeroScattiMaturati = 1;
                else rlvnuovo.NumeroScattiMaturati += 1;

                // When the count reaches the level maximum, no further increment is scheduled, so
                // the next date is cleared.
                if (rlvnuovo.NumeroScattiMaturati == (int?)scatto.MaxScatti)
                    rlvnuovo.DataProssimoScatto = null;

                // The in-memory employee variant is refreshed with the new state before saving, so
                // the caller sees the updated count and next date.
                GestioneDB.CopiaProprieta(rlvnuovo, dipendente.Rapportolavorovarianti);



                // This first save is needed so that a newly created variant gets bridator real Id. The
                // lookup and insert of the increment pay value below depend on that key.
                ctx.SaveChanges();
                // The increment element is either created with one step amount or raised by one
                // step. With an amount of 25 and an existing value of 50, the result is 75.
                Libreria.Model.valoripaga valoripaga = ctx.valoripaga.FirstOrDefault(z => z.IdRapporto == rlvnuovo.Id && z.IdElemento == scatto.IdElementoScatti);
                if (valoripaga == null)
                {
                    valoripaga = new Libreria.Model.valoripaga();
                    valoripaga.IdRapporto = rlvnuovo.Id;
                    valoripaga.Decorrenza = rlvnuovo.Decorrenza;
                    valoripaga.IdElemento = scatto.IdElementoScatti;
                    valoripaga.Valore = (decimal)scatto.ImportoScatto;
                    ctx.Add(valoripaga);
                }
                else valoripaga.Valore += (decimal)scatto.ImportoScatto;

                ctx.SaveChanges();
                // The new variant's Id is returned and also written back to the employee, so later
                // slip steps work on the new variant.
                nuovorapporto = rlvnuovo.Id;
                dipendente.Rapportolavorovarianti.Id= rlvnuovo.Id;
            }
            return nuovorapporto;
        }
    }
}
