using GestioneAnagrafica.Model;
using Libreria.DataContext;
using System.Collections.Generic;
using System.Linq;

namespace GestioneAnagrafica.DataAccess
{
    /// <summary>
    /// Bank branches (ABI/CAB table) with their bank, for the bank search window.
    /// </summary>
    public static class RicercaBancheProvider
    {
        public static List<Filiali> GetFiliali()
        {
            List<Filiali> Table = new List<Filiali>();
            using (var db = new LibreriaFilesContext())
            {
                var banche = db.tababi.ToList().ToDictionary(b => b.Abi, b => new Banche { Abi = b.Abi, Descrizione = b.Descrizione, Stato = b.Stato, Sostituto = b.Sostituto ?? 0 });
                foreach (var item in db.tababicab.ToList())
                {
                    Filiali e = new Filiali();
                    e.Id = item.Id;
                    e.Abi = item.Abi;
                    e.Cab = item.Cab;
                    e.Filiale = item.Filiale;
                    e.Indirizzo = item.Indirizzo;
                    e.Localita = item.Localita;
                    e.Cap = item.Cap;
                    e.Provincia = item.Provincia;
                    e.Stato = item.Stato;
                    // A branch whose ABI is not in the bank table gets an empty bank, so the
                    // bank-name filter can read its description.
                    e.Banca = banche.TryGetValue(item.Abi, out var banca) ? banca : new Banche { Abi = item.Abi, Descrizione = string.Empty };
                    Table.Add(e);
                }
            }
            return Table.OrderBy(f => f.Abi).ThenBy(f => f.Cab).ToList();
        }

        /// <summary>
        /// The branch of an Italian IBAN (IT, two check digits, CIN, ABI of five digits, CAB of
        /// five digits, account), with its bank; null when the IBAN is too short, its ABI or CAB
        /// is not a number, or no branch has them.
        /// </summary>
        public static Filiali GetFiliale(string iban)
        {
            if (string.IsNullOrEmpty(iban)) return null;
            string codice = iban.Replace(" ", string.Empty).ToUpper();
            if (codice.Length < 15) return null;
            if (!int.TryParse(codice.Substring(5, 5), out int abi) || !int.TryParse(codice.Substring(10, 5), out int cab)) return null;
            using (var db = new LibreriaFilesContext())
            {
                var item = db.tababicab.FirstOrDefault(x => x.Abi == abi && x.Cab == cab);
                if (item == null) return null;
                var b = db.tababi.FirstOrDefault(x => x.Abi == abi);
                return new Filiali
                {
                    Id = item.Id,
                    Abi = item.Abi,
                    Cab = item.Cab,
                    Filiale = item.Filiale,
                    Indirizzo = item.Indirizzo,
                    Localita = item.Localita,
                    Cap = item.Cap,
                    Provincia = item.Provincia,
                    Stato = item.Stato,
                    Banca = b != null ? new Banche { Abi = b.Abi, Descrizione = b.Descrizione, Stato = b.Stato, Sostituto = b.Sostituto ?? 0 } : new Banche { Abi = item.Abi, Descrizione = string.Empty }
                };
            }
        }
    }
}
