/*
 * Converts codes from the police-registration list into cadastral codes, and reads bookings from
 * the shared database context for an arrivals view. The conversion splits Italian municipality
 * codes from foreign or special codes and resolves them against the in-memory list
 * RicercaComuneProvider.ListaComuniPS. The arrivals query selects active bookings for one property
 * with a detail row arriving on the given date. It then applies optional filters in memory and
 * loads each matching booking in full through GetDatiPrenotazione. A further lookup maps a booking
 * resource row back to its booking id.
 */
using Arrivi.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using System.Collections.ObjectModel;


namespace Arrivi.DataAccess
{
    public partial class ArriviProvider
    {


        /// <summary>
        /// The code "100000100" maps straight to null. Codes starting with "4" are Italian
        /// municipalities: for "400058091" the last six characters "058091" give province 58 and
        /// municipality 91. Any other code goes first through the fixed table below.
        /// </summary>
        private string? converticodiceps(string codiceps)
        {

            if (codiceps == "100000100") return null;
            string? codicecatastale = null;
            if (codiceps.StartsWith("4"))
            {
                //italiano codice = idprovincia+codicecomune

                string codice = codiceps.Substring(codiceps.Length - 6); //idprovincia+codicecomune max 6 caratteri
                // Parsing throws if the last six characters are not digits, and Substring throws
                // for codes shorter than six characters.
                int idprovincia = int.Parse(codice.Substring(0, 3));
                int codicecomune = int.Parse(codice.Substring(3));

                var tcc = RicercaComuneProvider.ListaComuniPS.FirstOrDefault((x) => x.IdProvincia == idprovincia && x.CodiceIstat == codicecomune);
                // When no municipality matches, the method falls through and returns null rather
                // than failing.
                if (tcc != null) return tcc.CodiceCatastale;
            }
            else
            {
                switch (codiceps)
                {
                    case "100001000": //estero non identificato            
                        codicecatastale = "Z158";
                        break;
                    case "100001001": //seconda generazione
                        codicecatastale = "Z159";
                        break;
                    case "100001002": //stato estero non specificato
                        codicecatastale = "Z160";
                        break;
                    case "110000001": //apolide
                        codicecatastale = "Z161";
                        break;
                    case "110000003": //stati non riconosciuti
                        codicecatastale = "Z231";
                        break;
                    case "110000004": //stati non riconosciuti
                        codicecatastale = "Z113";
                        break;
                    case "110000005": //stati non riconosciuti
                        codicecatastale = "Z221";
                        break;
                    case "100000767": //cittadino straniero
                        codicecatastale = "Z230";
                        break;
                }
                // A code missing from the table drops its first character and is parsed as an
                // ISTAT code with province 0, so "100000215" looks up 215. Unlike the Italian
                // branch, First throws when nothing matches.
                if (codicecatastale == null)
                {
                    //stato o meglio isole pertinenze
                    int codiceistat = int.Parse(codiceps.Substring(1, codiceps.Length - 1));
                    codicecatastale = RicercaComuneProvider.ListaComuniPS.First((x) => x.CodiceIstat == codiceistat && x.IdProvincia == 0).CodiceCatastale; //lo stato è identificato da 3 numeri di cui il primo è uno 0 mentre il comune al contrario è identificato da 2 numeri di cui il primo è sempre > 0 e il secondo può anche essere 0
                }
            }

            return codicecatastale;
        }


        internal ObservableCollection<Prenotazioni> GetPrenotazioniPrivacy(int idstruttura, DateTime DataArriviFiltro, string DescrizioneFiltro, Clifor CliforFiltro, Anagrafica ReferenteFiltro, Canali MercatoFiltro, Canali CanaleFiltro)
        {

            ObservableCollection<Prenotazioni> lista = new();
            lista.Clear();

            //Select in LINQ IQueryable

            using (Libreria.DataContext.LibreriaDBContext db = new())
            {
                // Cancelled-type states CA, CC and EA are excluded, and a booking qualifies if any
                // of bridator detail rows arrives on the chosen date.
                var api = db.prenotazioni.Where(Tpren => Tpren.IdStrutturaRicettiva == idstruttura &&
                   (Tpren.Stato != "CA" & Tpren.Stato != "CC" & Tpren.Stato != "EA") && Tpren.prenotazionidettaglio.FirstOrDefault(x => x.DataArrivo == DataArriviFiltro) != null);

                // This builds the projection Tpren => new r<prenotazioni>(Tpren) by hand. Passing
                // the getter of prenotazione as the member list ties the constructor argument to
                // that property, which lets the query provider map the projected value.
                var p = System.Linq.Expressions.Expression.Parameter(typeof(Libreria.Model.prenotazioni), "Tpren");
                var ret = api
                    .Select(System.Linq.Expressions.Expression
                    .Lambda<Func<Libreria.Model.prenotazioni, r<Libreria.Model.prenotazioni>>>(
                    System.Linq.Expressions.Expression.New(typeof(r<Libreria.Model.prenotazioni>).GetConstructor(new Type[] { typeof(Libreria.Model.prenotazioni) }),
                    new System.Linq.Expressions.Expression[] { p },
                    new System.Reflection.MethodInfo[] { typeof(r<Libreria.Model.prenotazioni>).GetMethod("get_prenotazione") }), p));


                // Enumerating runs the database query, and the remaining filters are checked here
                // in memory. Every filter must pass. A reference filter that is null or has Id 0
                // is ignored, and the description match ignores case.
                foreach (var rel in ret)
                {
                    var r = rel.prenotazione;

                    bool swok = true;
                    if (!string.IsNullOrEmpty(DescrizioneFiltro))
                        if (r.Descrizione!.ToUpper().Contains(DescrizioneFiltro.ToUpper()) == false) swok = false;
                    if (ReferenteFiltro != null && ReferenteFiltro.Id != 0 && r.IdAnagrafica != ReferenteFiltro.Id) swok = false;
                    if (MercatoFiltro != null && MercatoFiltro.Id != 0 && r.IdMercato != MercatoFiltro.Id) swok = false;
                    if (CanaleFiltro != null && CanaleFiltro.Id != 0 && r.IdCanale != CanaleFiltro.Id) swok = false;
                    if (CliforFiltro != null && CliforFiltro.Id != 0 && r.IdClifor != CliforFiltro.Id) swok = false;
                    if (swok)
                    {
                        // Each accepted booking costs one more full load that includes its guests,
                        // and it arrives already marked as selected.
                        Prenotazioni ris = GetDatiPrenotazione(r.Id, DataArriviFiltro, caricaalloggiati: true); //sono carico dei dati per la stampa
                        lista.Add(ris);
                        ris.swSelezionato = true;
                    }
                }

            }

            // The result is a new collection sorted by description and then by progressive number,
            // so the order in which bookings were added does not matter.
            var tot = new ObservableCollection<Prenotazioni>(new ObservableCollection<Prenotazioni>(lista).OrderBy(o => o.Descrizione).ThenBy(o => o.Progressivo));
            return tot;
        }


        internal int GetIdPrenotazione(int idprenotazionirisorse)
        {
            // recupero l'IdPrenotazione
            using (Libreria.DataContext.LibreriaDBContext db = new())
            {
                // First throws InvalidOperationException when no resource row has the given id.
                int idprenotazione = db.prenotazionirisorse.Where(Tris => Tris.Id == idprenotazionirisorse).Select(Tris => Tris.prenotazionidettaglio.IdPrenotazione).First();
                return idprenotazione;
            }
        }




    }

}
