using ElencoMinori.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;

namespace ElencoMinori.DataAccess
{
    /// <summary>
    /// Loads data for the screen. Each call opens bridator own short-lived database context.
    /// </summary>
    public class ElencoMinoriProvider
    {
        public ElencoMinoriProvider()
        {
        }

        internal System.Collections.ObjectModel.ObservableCollection<Model.Strutturericettive> CaricaStrutture()
        {
            System.Collections.ObjectModel.ObservableCollection<Model.Strutturericettive> lut = new System.Collections.ObjectModel.ObservableCollection<Model.Strutturericettive>();
            using (var entity = new LibreriaDBContext())
            {
                // Each entity is copied into a model object, so the list can still be used after
                // the context is disposed.
                foreach (var ut in entity.strutturericettive)
                {
                    Model.Strutturericettive ute = new Model.Strutturericettive();
                    GestioneDB.CopiaProprieta(ut, ute);
                    lut.Add(ute);
                }
            }
            // Returns an empty collection when there are no structures; the view model then fails
            // when it reads the first item.
            return lut;
        }

        /// <summary>
        /// Minors of the structure's bookings (cancelled ones left out) whose age on the date is at
        /// least anniDa and less than anniA. PC: present in house; PR: leaving on the date; PI:
        /// staying on the date; PF: one row a guest with the nights spent from data to datafine and
        /// the guest's age band.
        /// </summary>
        internal System.Collections.ObjectModel.ObservableCollection<ListaStampa> CaricaBambini(int idstruttura, Tabelle tipo, DateTime data, DateTime datafine, int anniDa, int anniA)
        {
            var lista = new System.Collections.ObjectModel.ObservableCollection<ListaStampa>();
            using (var entity = new LibreriaDBContext())
            {
                var query = entity.prenotazionicomponenti
                    .Where(c => c.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura
                        && c.prenotazionidettaglio.prenotazioni.Stato != "LA" && c.prenotazionidettaglio.prenotazioni.Stato != "CC" && c.prenotazionidettaglio.prenotazioni.Stato != "CA"
                        && c.anagrafica.DataNascita != null
                        && c.prenotazionidettaglio.DataArrivo <= (tipo.Codice == "PF" ? datafine : data)
                        && c.prenotazionidettaglio.DataPartenza >= data)
                    .Select(c => new
                    {
                        c.anagrafica.Cognome,
                        c.anagrafica.Nome,
                        c.anagrafica.DataNascita,
                        c.swPresente,
                        c.prenotazionidettaglio.DataArrivo,
                        c.prenotazionidettaglio.DataPartenza,
                        Risorsa = c.prenotazionicomponentirisorse.Select(r => r.prenotazionirisorse).FirstOrDefault(r => r.risorse.tipologierisorse.Tipo == "C"),
                    })
                    .Select(c => new { c.Cognome, c.Nome, c.DataNascita, c.swPresente, c.DataArrivo, c.DataPartenza, Camera = c.Risorsa.risorse.Descrizione, c.Risorsa.Pasto });

                foreach (var c in query.ToList())
                {
                    if (!Compreso(tipo.Codice, c.swPresente == true, c.DataArrivo, c.DataPartenza, data))
                        continue;
                    int anni = Eta(c.DataNascita.Value, data);
                    if (anni < anniDa || anni >= anniA)
                        continue;
                    var riga = new ListaStampa { Camera = c.Camera, Ospite = (c.Cognome + " " + c.Nome).Trim(), DataNascita = c.DataNascita.Value, Arrangiamento = c.Pasto, DataArrivo = c.DataArrivo, DataPartenza = c.DataPartenza, Anni = anni };
                    if (tipo.Codice == "PF")
                    {
                        riga.Presenze = Notti(c.DataArrivo, c.DataPartenza, data, datafine);
                        if (riga.Presenze == 0)
                            continue;
                        riga.Fascia = Fascia(anni);
                    }
                    lista.Add(riga);
                }
            }
            return lista;
        }

        /// <summary>
        /// Booked minors, day by day from data to datafine: the guests staying that night, counted
        /// by age band (infants, children, teens); days with none get no row.
        /// </summary>
        internal System.Collections.ObjectModel.ObservableCollection<Listadate> CaricaBambiniPrenotati(int idstruttura, DateTime data, DateTime datafine)
        {
            var lista = new System.Collections.ObjectModel.ObservableCollection<Listadate>();
            using (var entity = new LibreriaDBContext())
            {
                var ospiti = entity.prenotazionicomponenti
                    .Where(c => c.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura
                        && c.prenotazionidettaglio.prenotazioni.Stato != "LA" && c.prenotazionidettaglio.prenotazioni.Stato != "CC" && c.prenotazionidettaglio.prenotazioni.Stato != "CA"
                        && c.anagrafica.DataNascita != null
                        && c.prenotazionidettaglio.DataArrivo <= datafine && c.prenotazionidettaglio.DataPartenza > data)
                    .Select(c => new { c.anagrafica.DataNascita, c.prenotazionidettaglio.DataArrivo, c.prenotazionidettaglio.DataPartenza })
                    .ToList();
                for (DateTime giorno = data; giorno <= datafine; giorno = giorno.AddDays(1))
                {
                    var riga = new Listadate { Data = giorno };
                    foreach (var o in ospiti.Where(o => Compreso("PI", false, o.DataArrivo, o.DataPartenza, giorno)))
                    {
                        int anni = Eta(o.DataNascita.Value, giorno);
                        if (anni >= 18)
                            continue;
                        switch (Fascia(anni))
                        {
                            case 1: riga.Infanti = riga.Infanti.GetValueOrDefault() + 1; break;
                            case 2: riga.Bambini = riga.Bambini.GetValueOrDefault() + 1; break;
                            default: riga.Ragazzi = riga.Ragazzi.GetValueOrDefault() + 1; break;
                        }
                    }
                    if (riga.Infanti != null || riga.Bambini != null || riga.Ragazzi != null)
                        lista.Add(riga);
                }
            }
            return lista;
        }

        /// <summary>Whole years of age on the date.</summary>
        public static int Eta(DateTime nascita, DateTime data)
        {
            int anni = data.Year - nascita.Year;
            if (data.Date < nascita.Date.AddYears(anni))
                anni--;
            return anni;
        }

        /// <summary>Age band: 1 infants (under 3), 2 children (under 12), 3 teens.</summary>
        public static int Fascia(int anni)
        {
            return anni < 3 ? 1 : anni < 12 ? 2 : 3;
        }

        /// <summary>
        /// Whether a stay belongs in the report on the date. PC: the guest is checked in; PR: the
        /// stay ends on the date; PI and PF: the guest spends the night of the date.
        /// </summary>
        public static bool Compreso(string codice, bool presente, DateTime arrivo, DateTime partenza, DateTime data)
        {
            switch (codice)
            {
                case "PC": return presente;
                case "PR": return partenza.Date == data.Date;
                case "PF": return true;
                default: return arrivo.Date <= data.Date && partenza.Date > data.Date;
            }
        }

        /// <summary>Nights of the stay that fall from dal to al, both days included.</summary>
        public static int Notti(DateTime arrivo, DateTime partenza, DateTime dal, DateTime al)
        {
            DateTime inizio = arrivo.Date > dal.Date ? arrivo.Date : dal.Date;
            DateTime fine = partenza.Date <= al.Date ? partenza.Date : al.Date.AddDays(1);
            return fine > inizio ? (fine - inizio).Days : 0;
        }
    }
}
