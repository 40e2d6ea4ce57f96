using CalcoloCedolini.Model;
using Libreria;
using Libreria.DataContext;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace CalcoloCedolini.DataAccess
{
    public partial class CalcoloCedoliniProvider
    {
        internal void RicavaDatiDaId(int idcedolino, out int idattivita, out int idcedolinitipi, out int idvariante)
        {
            using (LibreriaDBContext c = new LibreriaDBContext())
            {
                var v = (from cedolini in c.cedolini
                        join rapportilavorovarianti in c.rapportilavorovarianti on cedolini.IdRapportoLavoroVarianti equals rapportilavorovarianti.Id
                        where cedolini.Id == idcedolino
                        select new {
                                        IdCedoliniTipi = cedolini.IdCedoliniTipi,
                                        IdRapportoLavoroVarianti = cedolini.IdRapportoLavoroVarianti,
                                        rapportilavorovarianti = new { IdAziendeAttivita = rapportilavorovarianti.IdAziendeAttivita}
                                        }).First();
                idattivita = v.rapportilavorovarianti.IdAziendeAttivita;
                idcedolinitipi = v.IdCedoliniTipi;
                idvariante = v.IdRapportoLavoroVarianti;
            }

        }

        internal void CaricaTrimestreEdilizia(Dipendenti dipendenteCorrente, Cedolinieventi evento)
        {
            //Individuo i cedolini nel trimestre
            int meseinizio = evento.DataInizio.Month - 3;
            if (meseinizio > 0)
                meseinizio = evento.DataInizio.Year * 100 + meseinizio;
            else
                meseinizio = (evento.DataInizio.Year - 1) * 100 + (meseinizio + 12);

            int mesefine = (evento.DataInizio.Month - 1);
            if (mesefine > 0)
                mesefine = evento.DataInizio.Year * 100 + mesefine;
            else
                mesefine = (evento.DataInizio.Year - 1) * 100 + (mesefine + 12);

            int idanagrafica = dipendenteCorrente.RapportoLavoro.IdAnagrafica;
            int idazienda = dipendenteCorrente.RapportoLavoro.IdAzienda;
            int identeedile = dipendenteCorrente.EnteEdile.Id;
            string desinenzamese = string.Empty;
            using (LibreriaDBContext c = new LibreriaDBContext())
            {
                var ListaCedolini = (from Tced in c.cedolini
                                    where Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda 
                                    && Tced.rapportilavorovarianti.rapportilavoro.IdAnagrafica == idanagrafica 
                                    && Tced.rapportilavorovarianti.aziendeattivita.aziendeattivitaenti.FirstOrDefault(x => x.aziendeenti.Id == identeedile) != null
                                    && (Tced.cedolinitipi.MeseCompetenza >= meseinizio && Tced.cedolinitipi.MeseCompetenza <= mesefine) 
                                    && Tced.cedolinitipi.Tipo == "O"
                                    select new
                                    {
                                        Mese = Tced.cedolinitipi.MeseCompetenza,
                                        Cedolino = Tced,
                                        Eventi = Tced.cedolinieventicalcoli.Select(Tev => new { Evento = Tev.cedolinieventi, Calcolo = Tev })
                                    }).ToList();
                foreach (var cedolino in ListaCedolini)
                {
                    //ore lavorate normali

                    //ore per mese
                    if (cedolino.Mese == meseinizio)
                        desinenzamese = "1";
                    else if (cedolino.Mese == mesefine)
                        desinenzamese = "3";
                    else
                        desinenzamese = "2";

                    SommaValoreTrimestre(evento, cedolino.Cedolino.OreLavorate, "OreOrdinarie", desinenzamese);

                    SommaValoreTrimestre(evento, cedolino.Cedolino.FerieMese, "OreFerie", desinenzamese);
                    // Leave hours are added to the same OreFerie total as holiday hours.
                    SommaValoreTrimestre(evento, cedolino.Cedolino.PermessiMese, "OreFerie", desinenzamese);
                    SommaValoreTrimestre(evento, cedolino.Cedolino.OreCig, "OreCig", desinenzamese);

                    foreach (var Tev in cedolino.Eventi)
                    {
                        if (Tev.Evento.Tipo == "M" || Tev.Evento.Tipo == "I")
                            SommaValoreTrimestre(evento, Tev.Calcolo.AssenzaLavoro, "OreMalattia", desinenzamese);
                    }
                }
            }
        }
        private void SommaValoreTrimestre(Cedolinieventi evento, decimal? valore, string nomecampo, string desinenzamese)
        {
            // A null value leaves the total untouched. A null stored total is read as 0 before the
            // sum.
            if (valore != null)
            {
                string nomedainteri = nomecampo + desinenzamese;
                // The property name is built from the field name plus the month suffix, so
                // CalcoloEdilizia must expose int? properties OreOrdinarie1..3, OreFerie1..3,
                // OreCig1..3 and OreMalattia1..3. A missing name makes GetProperty return null and
                // the call throw.
                int totale = ((int?)evento.CalcoloEdilizia.GetType().GetProperty(nomedainteri).GetValue(evento.CalcoloEdilizia, null)).ToInt();
                // The cast truncates the decimal hours, so 7.5 adds 7. Each payslip's value is
                // truncated before it is added.
                totale += (int)valore;
                evento.CalcoloEdilizia.GetType().GetProperty(nomedainteri).SetValue(evento.CalcoloEdilizia, totale, null);
            }

        }

        public void CaricaDatiCedolino(Cedolini cedolinocorrente, Dipendenti dipendente)
        {
            // The items and contribution bodies are reset first, so loading twice does not
            // duplicate entries.
            cedolinocorrente.Vocicorpo = new System.Collections.ObjectModel.ObservableCollection<Cedolinicorpo>();
            cedolinocorrente.Enti = new System.Collections.ObjectModel.ObservableCollection<Cedolinienti>();
            using (LibreriaDBContext c = new LibreriaDBContext())
            {

                // If the payslip is not stored, this is 0 and every following query returns
                // nothing, so the payslip keeps only empty item and body lists and an empty
                // footer.
                int idcedolino = (from cedolini in c.cedolini
                                  where cedolini.Id == cedolinocorrente.Id
                                  select cedolini.Id).FirstOrDefault();

                //carico corpo cedolino
                var cedolinicorpo = (from z in c.cedolinicorpo
                                      where z.IdCedolini == idcedolino
                                      select z).ToList();

                foreach (var item in cedolinicorpo)
                {
                    var cedolini = new Cedolinicorpo();
                    item.CopiaProprieta(cedolini);
                    if (item.IdVoce != null)
                    {
                        //cerco la voce di paga in lista
                        cedolini.Voce = dipendente.Contratto.ListaVocipaga.FirstOrDefault(x => x.Id == item.IdVoce);
                        //se non la trovo vuol dire che è quella di ente
                        if (cedolini.Voce == null)
                            cedolini.Voce = dipendente.Contratto.ListaVocipagaAutomatiche.FirstOrDefault(x => x.Id == item.IdVoce);
                    }

                    cedolinocorrente.Vocicorpo.Add(cedolini);
                }


                //carico enti
                var cedolinienti = (from z in c.cedolinienti
                                     where z.IdCedolini == idcedolino
                                     select z).ToList();
                foreach (var item in cedolinienti)
                {
                    var cedolini = new Cedolinienti();
                    item.CopiaProprieta(cedolini);
                    cedolinocorrente.Enti.Add(cedolini);
                }

                //carico piede
                var cedolinipiede = (from z in c.cedolinipiede
                                      where z.IdCedolini == idcedolino
                                      select z).FirstOrDefault();

                // The footer is always a new object, even when nothing is stored, so callers never
                // get a null Piede.
                cedolinocorrente.Piede = new Cedolinipiede();
                if (cedolinipiede != null)
                    cedolinipiede.CopiaProprieta(cedolinocorrente.Piede);
                //carico dati tfr

                var datitfr = (from z in c.cedolinitfr
                               where z.IdCedolini == idcedolino
                               select z).FirstOrDefault();
                // When no severance row exists, DatiTfr is not replaced and keeps whatever value
                // it already had.
                if (datitfr != null)
                {
                    cedolinocorrente.DatiTfr = new Cedolinitfr();
                    datitfr.CopiaProprieta(cedolinocorrente.DatiTfr);
                }

                cedolinocorrente.ListaAnf = new ObservableCollection<Cedolinianf>();

                var anfcedolino = (from z in c.cedolinianf
                                   where z.IdCedolini == idcedolino
                                   select z).ToList();
                foreach (var item in anfcedolino)
                {
                    var cedolini = new Cedolinianf();
                    item.CopiaProprieta(cedolini);
                    cedolinocorrente.ListaAnf.Add(cedolini);
                }
                //carico vere commesse descrizione nel cedolino
                var datiaziendacommesse = (from Tcedcom in c.cedolinicommesse
                                           join Taziendeappcomm in c.aziendeappaltocommessa on Tcedcom.IdCommessa equals Taziendeappcomm.Id
                                           where Tcedcom.IdCedolini == idcedolino
                                           select new { Tcedcom, Taziendeappcomm.Descrizione }).ToList();
                // Job orders are replaced only when at least one is stored. Otherwise
                // CedoliniCommesse keeps bridator previous value.
                if (datiaziendacommesse != null && datiaziendacommesse.Count() != 0)
                {
                    cedolinocorrente.CedoliniCommesse = new ObservableCollection<Cedolinicommesse>();
                    foreach (var item in datiaziendacommesse)
                    {
                        var cc = new Cedolinicommesse();
                        item.Tcedcom.CopiaProprieta(cc);
                        // The job order's description is copied from the company job-order table
                        // onto the payslip row.
                        cc.Commessa = item.Descrizione;
                        cedolinocorrente.CedoliniCommesse.Add(cc);
                    }
                }

                //carico eventuali voci escluse dal calcolo tutti i cedolini
                var vociescluse = (from z in c.cedolinivociescluse
                                   where z.IdCedolini == idcedolino
                                   select z).ToList();
                // Excluded items are also replaced only when some exist.
                if (vociescluse.Count != 0)
                {
                    cedolinocorrente.ListaVociEscluse = new System.Collections.ObjectModel.ObservableCollection<Cedolinivociescluse>();
                    foreach (var item in vociescluse)
                    {
                        var cc = new Cedolinivociescluse();
                        item.CopiaProprieta(cc);
                        cedolinocorrente.ListaVociEscluse.Add(cc);
                    }

                }
            }
            // This builds a new collection sorted by Ordine instead of sorting in place. Anything
            // holding the earlier Vocicorpo instance does not see the sorted list.
            cedolinocorrente.Vocicorpo = new ObservableCollection<Cedolinicorpo>(cedolinocorrente.Vocicorpo.OrderBy(o => o.Ordine));
        }
    }
}
