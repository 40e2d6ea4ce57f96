using GPStampaCartellino.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using static LibreriaPaghe.libreriapaghe;
using System.Printing;

namespace GPStampaCartellino.DataAccess
{
    public class GPStampaCartellinoProvider
    {
        /// <summary>
        /// Divisor for minutes. 100 writes minutes as hundredths (1h30 prints 1.30). 60 gives
        /// decimal hours (1h30 prints 1.50).
        /// </summary>
        private decimal decimalistampa { get; set; }
        ObservableCollection<GPStampaCartellino.Model.Presenzecodici> listapresenzecodici = new ObservableCollection<GPStampaCartellino.Model.Presenzecodici>();
        ObservableCollection<Tabelle> listalivelli = new ObservableCollection<Tabelle>();
        ObservableCollection<Tabelle> listacentricosto = new ObservableCollection<Tabelle>();
        ObservableCollection<Tabelle> listaposizioniinail = new ObservableCollection<Tabelle>();
        ObservableCollection<Tabelle> listaaziendeattivitasedi = new ObservableCollection<Tabelle>();

        public GPStampaCartellinoProvider()
        {
            listapresenzecodici = GestioneDB.CaricaDati<GPStampaCartellino.Model.Presenzecodici, Libreria.Model.presenzecodici>();

            decimalistampa = 100;
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // The dgpresenze row with no IdRapportiLavoro holds the general settings. Without
                // that row, sexagesimal output stays the default.
                dgpresenze Tdgpresenze = (from z in dbcontext.dgpresenze where z.IdRapportiLavoro == null select z).FirstOrDefault();
                if (Tdgpresenze != null && Tdgpresenze.swStatisticheDecimali == true)
                    decimalistampa = 60;
            }

            listalivelli = GestioneDB.CaricaDati<Tabelle, Libreria.Model.livelli>();
            listacentricosto = GestioneDB.CaricaDati<Tabelle, Libreria.Model.centricosto>();
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                foreach (aziendeinailposizioni record in dbcontext.aziendeinailposizioni)
                {
                    Tabelle inail = new Tabelle();
                    inail.Id = record.Id;
                    // Position shown as "Numero/ControCodice".
                    inail.Descrizione = (record.Numero).ToString() + "/" + record.ControCodice;
                    listaposizioniinail.Add(inail);
                }
            }
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                foreach (aziendeattivita record in dbcontext.aziendeattivita.Include("aziendesedi"))
                {
                    Tabelle tab = new Tabelle();
                    tab.Id = record.Id;
                    // IdTabella carries the patron saint day of the site. It stays 0 when there is
                    // no site or no day.
                    if (record.aziendesedi != null)
                        if (!record.aziendesedi.GiornoPatrono.IsNullOrZero())
                            tab.IdTabella = (int)record.aziendesedi.GiornoPatrono;
                    listaaziendeattivitasedi.Add(tab);
                }
            }
        }

        public ObservableCollection<Model.Aziende> CaricaAziende()
        {
            ObservableCollection<Model.Aziende> Lista = new ObservableCollection<Model.Aziende>();

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                var queryframework = dbcontext.aziende.Include("anagrafica")
                    .Select(c => new Model.Aziende
                    {
                        Id = c.Id,
                        Codice = c.Codice,
                        RagionprineVane = c.anagrafica.RagionprineVane,
                        CodiceFiscale = c.anagrafica.CodiceFiscale,
                        Indirizzo = c.anagrafica.IndirizzoLegale,
                        Localita = c.anagrafica.LocalitaLegale,
                    });

                foreach (var z in queryframework)
                {
                    Model.Aziende record = new Model.Aziende();
                    // Copies each projected row into a fresh instance before it goes into the
                    // list.
                    GestioneDB.CopiaProprieta(z, record);
                    Lista.Add(record);
                }
            }

            return Lista;
        }

        public ObservableCollection<Model.AziendeAttivita> CaricaAttivita(int idazienda)
        {
            ObservableCollection<Model.AziendeAttivita> Lista = new ObservableCollection<Model.AziendeAttivita>();

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                var queryframework = dbcontext.aziendeattivita.Where(c => c.IdAziende == idazienda).Select(c => new Model.AziendeAttivita()
                {
                    Id = c.Id,
                    Codice = c.Codice,
                    Descrizione = c.Descrizione,
                });
                foreach (var z in queryframework)
                {
                    Model.AziendeAttivita record = new Model.AziendeAttivita();
                    GestioneDB.CopiaProprieta(z, record);
                    Lista.Add(record);
                }
            }

            return Lista;
        }

        /// <summary>
        /// Lists employees of the chosen company who have a presence identifier and had not been
        /// dismissed before the first day of the chosen month, sorted by name.
        /// </summary>
        public ObservableCollection<Model.Dipendenti> CaricaDipendentiLista(Model.GPStampaCartellino TGPStampaCartellino)
        {
            var queryframework = (from z in new ObservableCollection<Model.Dipendenti>() select z).ToList();
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                DateTime iniziomese = new DateTime(TGPStampaCartellino.AnnoCorrente, TGPStampaCartellino.MeseCorrente, 1);
                DateTime datafinemese = new DateTime(TGPStampaCartellino.AnnoCorrente, TGPStampaCartellino.MeseCorrente, 1);
                // Last day of the month: first day, plus one month, minus one day.
                datafinemese = datafinemese.AddMonths(1);
                datafinemese = datafinemese.AddDays(-1);

                var Trl = dbcontext.rapportilavoro; var Tana = dbcontext.anagrafica;
                queryframework = (from TR in Trl
                                  join Ta in Tana on TR.IdAnagrafica equals Ta.Id
                                  where (TR.IdentificativoPresenze != null)
                                  && (TR.DataLicenziamento == null || TR.DataLicenziamento >= iniziomese)
                                  && TR.IdAzienda == TGPStampaCartellino.Azienda.Id
                                  select new Dipendenti
                                  {
                                      IdRapportoLavoro = TR.Id,
                                      ProgressivoAssunzione = TR.ProgressivoAssunzione,
                                      RagionprineVane = Ta.RagionprineVane
                                  }).Distinct().ToList();
            }

            ObservableCollection<Model.Dipendenti> Listadip = new ObservableCollection<Model.Dipendenti>(queryframework.OrderBy(z => z.RagionprineVane));
            return Listadip;
        }

        public ObservableCollection<Tabelle> CaricaCentriCosto()
        {
            ObservableCollection<Tabelle> Lista = new ObservableCollection<Tabelle>();

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                foreach (var record in dbcontext.centricosto)
                {
                    Tabelle TabellaRecord = new Tabelle();
                    TabellaRecord.Id = record.Id;
                    TabellaRecord.Descrizione = record.Descrizione;
                    Lista.Add(TabellaRecord);
                }

                // Sorted by description for display.
                var query = Lista.OrderBy(z => z.Descrizione);
                Lista = new ObservableCollection<Tabelle>(query);
            }

            return Lista;
        }

        /// <summary>
        /// Adds the hours to the first of the fifteen slots 01 to 15 that is empty or already holds
        /// this code, so each code keeps one running total. If all fifteen hold other codes, the
        /// hours are not recorded. Tipo must match a property family on CartellinoTampone, or
        /// GetProperty returns null and the call throws.
        /// </summary>
        void AggiungiGiustificativiMaggiorazioni(CartellinoTampone ct, Presenzecodici pc, string tipo, TimeSpan ore)
        {
            for (int i = 1; i < 16; i++)
            {
                string codice = (string)ct.GetType().GetProperty("TotaleCodice" + tipo + i.ToString("00")).GetValue(ct, null);
                decimal? totaleore = null;
                if (string.IsNullOrEmpty(codice) || codice == pc.Codice)
                {
                    ct.GetType().GetProperty("TotaleCodice" + tipo + i.ToString("00")).SetValue(ct, pc.Codice, null);
                    ct.GetType().GetProperty("TotaleDescrizione" + tipo + i.ToString("00")).SetValue(ct, pc.Descrizione, null);
                    totaleore = (decimal?)ct.GetType().GetProperty("TotaleQuantita" + tipo + i.ToString("00")).GetValue(ct, null);
                    totaleore = SommaOre(totaleore, ore);
                    ct.GetType().GetProperty("TotaleQuantita" + tipo + i.ToString("00")).SetValue(ct, totaleore, null);
                    break;
                }
            }
        }

        /// <summary>
        /// Formats a TimeSpan as hours with two decimals and a dot separator. A null or zero value
        /// gives an empty string, so blank cells print instead of 0.00.
        /// </summary>
        string ConvertiOre(TimeSpan? origine)
        {
            decimal? ore = null;
            if (!origine.IsNullOrZero())
            {
                if (ore == null)
                    ore = 0;
                decimal minuti = 0;
                TimeSpan time = (TimeSpan)origine;
                decimal totaleore = time.Hours;
                if (time.Minutes != 0)
                    totaleore += Math.Round(time.Minutes / (decimal)decimalistampa, 2);

                // Ore is always 0 here, so the test only looks at the fraction of this single
                // value.
                if (decimalistampa == 100)
                {
                    if (((decimal)(((decimal)ore - (int)ore) + ((decimal)totaleore - (int)totaleore))) > (decimal)0.60)
                        totaleore += (decimal)0.40;
                }
                ore = (decimal)totaleore;
            }
            if (ore == null) return string.Empty;
            return ((decimal)ore).ToString("0.00").Replace(",", ".");
        }

        /// <summary>
        /// Adds a TimeSpan to a running total and returns it. A null or zero TimeSpan leaves the
        /// total unchanged, even if it is null. Only Hours and Minutes are read.
        /// </summary>
        decimal? SommaOre(decimal? destinazione, TimeSpan? origine)
        {
            if (!origine.IsNullOrZero())
            {
                if (destinazione == null)
                    destinazione = 0;
                TimeSpan time = (TimeSpan)origine;
                decimal totaleore = time.Hours;
                if (time.Minutes != 0)
                    totaleore += Math.Round(time.Minutes / (decimal)decimalistampa, 2);

                // In sexagesimal mode the fraction holds minutes as hundredths. When the two
                // fractions together go past 0.60, adding 0.40 carries a whole hour. Example: 1.45
                // plus 0:30 gives fractions 0.45 + 0.30 = 0.75, so 0.30 becomes 0.70 and the total
                // is 2.15, that is 2h15.
                if (decimalistampa == 100)
                {
                    if (((decimal)(((decimal)destinazione - (int)destinazione) + ((decimal)totaleore - (int)totaleore))) > (decimal)0.60)
                        totaleore += (decimal)0.40;
                }
                destinazione += totaleore;

                // Normalises any fraction still at or above sixty minutes after the sum.
                if (decimalistampa == 100)
                    ControlloOra(ref destinazione);
            }
            return destinazione;
        }

        /// <summary>
        /// Keeps a sexagesimal total within 0 to 59 minutes. Example: 1.60 becomes 2, and 1.75
        /// becomes 2.15.
        /// </summary>
        void ControlloOra(ref decimal? destinazione)
        {
            decimal ora;
            if (destinazione - (int)destinazione == 0.60m)
                destinazione = (int)destinazione + 1;
            ora = (decimal)((decimal)destinazione - (int)destinazione) * 100;
            if (ora >= 60)
            {
                ora = 1 + (ora - 60) / 100;
                destinazione = Math.Round((int)destinazione + ora, 2);
            }
        }
    }
}
