using System;
using System.Collections.ObjectModel;
using System.Linq;
using AnalisiProduzione.Model;
using Controlli;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;


namespace AnalisiProduzione.DataAccess
{
    public partial class AnalisiProduzioneProvider
    {
        internal void DescrizioneClifor(int idclifor, out int codice, out string ragione)
        {
            // Each call opens and disposes bridator own context, so no tracked state is shared between
            // lookups.
            using (var db = new LibreriaDBContext())
            {
                // Both out values are set before the query so callers get defined values on every
                // path.
                ragione = string.Empty;
                codice = 0;
                var query = (from Tclifor in db.clifor
                             join Tanag in db.anagrafica
                             on Tclifor.IdAnagrafica equals Tanag.Id
                             where Tclifor.Id == idclifor
                             select new
                             {
                                 Codice = Tclifor.Codice,
                                 RagionprineVane = Tanag.RagionprineVane
                             }).FirstOrDefault();
                // A missing customer is not an error: the id followed by " INESISTENTE" becomes
                // the name and the code stays 0, e.g. id 57 gives "57 INESISTENTE".
                if (query == null)
                    ragione = idclifor.ToString() + " INESISTENTE";
                else
                {
                    ragione = query.RagionprineVane;
                    codice = query.Codice;
                }
            }
        }

        internal string DescrizioneCanale(int idcanale)
        {
            string descrizione = string.Empty;
            using (var db = new LibreriaDBContext())
            {
                var query = db.canali.FirstOrDefault(x => x.Id == idcanale);
                // As with customers, an unknown channel yields bridator id plus " INESISTENTE" rather
                // than null or an exception.
                if (query == null)
                    descrizione = idcanale.ToString() + " INESISTENTE";
                else
                    descrizione = query.Descrizione;
            }
            return descrizione;
        }

        /// <summary>
        /// These overloads pass null as the last argument to the full versions, so callers need not
        /// supply it.
        /// </summary>
        internal void AggiornaComponenti(int idstruttura, DateTime datainizio, DateTime datafine, ObservableCollection<StampaCanale> listastampa, string tipocanale)
        {
            AggiornaComponenti(idstruttura, datainizio, datafine, listastampa, tipocanale, null);
        }

        internal ObservableCollection<ScorporoArrangiamenti> ScorporoArrangiamenti(int idstruttura, DateTime datainizio, DateTime datafine, int tipo)
        {
            return ScorporoArrangiamenti(idstruttura, datainizio, datafine, tipo, null);
        }

        internal void AggiornaCamere(int idstruttura, DateTime datainizio, DateTime datafine, ObservableCollection<StampaCanale> listastampa, string tipocanale)
        {
            AggiornaCamere(idstruttura, datainizio, datafine, listastampa, tipocanale, null);
        }

        /// <summary>
        /// A day counts as closed when it falls inside any closure period, both ends included;
        /// overlapping periods need only one match. First throws if idstruttura is not in
        /// listastrutture, so the property must already be loaded.
        /// </summary>
        private bool GiornoChiuso(int idstruttura, DateTime giorno)
        {
            bool chiuso = false;
            var elenco = listastrutture.First(x => x.Id == idstruttura).ListaChiusure.FirstOrDefault(w => w.DataInizio <= giorno && w.DataFine >= giorno);
            if (elenco != null)
                chiuso = true;
            return chiuso;
        }

    }
}
