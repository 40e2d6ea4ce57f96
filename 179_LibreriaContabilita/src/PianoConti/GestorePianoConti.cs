using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using LibreriaContabilita.Model;

namespace LibreriaContabilita.PianoConti
{
    /// <summary>
    /// Reads the chart of accounts for the screens: the structures (rows with no TipoLivello),
    /// the ledgers "M", accounts "C" and sub-accounts "S" below them, and the account cards. A
    /// sub-account takes its code and description from its card.
    /// </summary>
    public class GestorePianoConti
    {
        /// <summary>
        /// The account cards ordered by code; tipo, when given, keeps only the cards of that type.
        /// </summary>
        public static ObservableCollection<Schedecontabili> GetSchedecontabili(string tipo)
        {
            ObservableCollection<Schedecontabili> rit = new ObservableCollection<Schedecontabili>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (Libreria.Model.schedecontabili item in db.schedecontabili)
                {
                    Schedecontabili scheda = new Schedecontabili();
                    GestioneDB.CopiaProprieta(item, scheda);
                    rit.Add(scheda);
                }
            }
            rit = new ObservableCollection<Schedecontabili>(rit.OrderBy(o => o.Codice));
            if (!string.IsNullOrEmpty(tipo))
                rit = new ObservableCollection<Schedecontabili>(rit.Where(x => x.Tipo == tipo));
            return rit;
        }

        /// <summary>
        /// The structures of the chart of accounts: the rows whose TipoLivello is null.
        /// </summary>
        public static ObservableCollection<Pianoconti> GetStrutture()
        {
            ObservableCollection<Pianoconti> rit = new ObservableCollection<Pianoconti>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (Libreria.Model.pianoconti item in db.pianoconti.Where(x => x.TipoLivello == null))
                {
                    Pianoconti struttura = new Pianoconti();
                    GestioneDB.CopiaProprieta(item, struttura);
                    struttura.SchedaContabile = new Schedecontabili();
                    rit.Add(struttura);
                }
            }
            return rit;
        }

        /// <summary>
        /// The sub-account of the account card idscheda (the IdScheda of a journal line): its
        /// chart-of-accounts row with the card's code and description, and the card itself in
        /// SchedaContabile. No card gives an empty Pianoconti with an empty card.
        /// </summary>
        public static Pianoconti LetturaPdc(int? idscheda)
        {
            Pianoconti rit = new Pianoconti();
            rit.SchedaContabile = new Schedecontabili();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var scheda = db.schedecontabili.Where(x => x.Id == idscheda).FirstOrDefault();
                if (scheda == null)
                    return rit;
                var riga = db.pianoconti.Where(x => x.TipoLivello == "S" && x.IdSchedeContabili == idscheda).FirstOrDefault();
                if (riga != null)
                    GestioneDB.CopiaProprieta(riga, rit);
                GestioneDB.CopiaProprieta(scheda, rit.SchedaContabile);
                rit.IdSchedeContabili = scheda.Id;
                rit.Codice = scheda.Codice;
                rit.Descrizione = scheda.Descrizione;
            }
            return rit;
        }

        /// <summary>
        /// The rows of level tipolivello ("M", "C" or "S") of the structure idstruttura (every
        /// structure when null), ordered by code. natura and clientefornitore, when given, keep
        /// only the rows with that nature ("E", "P") and that customer/supplier/member kind.
        /// </summary>
        public static ObservableCollection<Pianoconti> GetSottocontiPco(int? idstruttura, string natura, string tipolivello, string clientefornitore = null)
        {
            List<Libreria.Model.pianoconti> righe;
            Dictionary<int, Libreria.Model.schedecontabili> schede;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                righe = db.pianoconti.ToList();
                schede = db.schedecontabili.ToDictionary(x => x.Id);
            }
            Dictionary<int, Libreria.Model.pianoconti> perid = righe.ToDictionary(x => x.Id);

            List<Pianoconti> rit = new List<Pianoconti>();
            foreach (var item in righe.Where(x => x.TipoLivello == tipolivello))
            {
                if (idstruttura != null && Struttura(item, perid) != idstruttura)
                    continue;
                Pianoconti conto = new Pianoconti();
                GestioneDB.CopiaProprieta(item, conto);
                conto.SchedaContabile = new Schedecontabili();
                if (item.IdSchedeContabili != null && schede.TryGetValue(item.IdSchedeContabili.Value, out var scheda))
                {
                    GestioneDB.CopiaProprieta(scheda, conto.SchedaContabile);
                    conto.Codice = scheda.Codice;
                    conto.Descrizione = scheda.Descrizione;
                    if (string.IsNullOrEmpty(conto.Natura)) conto.Natura = scheda.Natura;
                }
                if (!string.IsNullOrEmpty(natura) && conto.Natura != natura)
                    continue;
                if (!string.IsNullOrEmpty(clientefornitore) && conto.ClienteFornitore != clientefornitore)
                    continue;
                rit.Add(conto);
            }
            return new ObservableCollection<Pianoconti>(rit.OrderBy(x => x.Codice));
        }

        /// <summary>
        /// The id of the structure a row hangs from: up the IdParent chain to the row with no
        /// TipoLivello.
        /// </summary>
        private static int? Struttura(Libreria.Model.pianoconti item, Dictionary<int, Libreria.Model.pianoconti> perid)
        {
            var corrente = item;
            while (corrente != null)
            {
                if (corrente.TipoLivello == null)
                    return corrente.Id;
                if (corrente.IdParent == null || !perid.TryGetValue(corrente.IdParent.Value, out corrente))
                    return null;
            }
            return null;
        }
    }
}
