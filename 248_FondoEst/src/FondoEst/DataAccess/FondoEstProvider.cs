namespace FondoEst.DataAccess
{
    using System.Linq;
    using System.Text;
    using Libreria;
    using GestioneAnagrafica.Model;
    using Libreria.Model;
    using Libreria.DataContext;
    using Libreria.GestioneTabelle;
    using LibreriaPaghe.Model;
    using Microsoft.EntityFrameworkCore;
    using System.Xml.Serialization;

    public class FondoEstProvider
    {
        public FondoEstProvider()
        {
        }

        /// <summary>
        /// The companies (all, or the one given) whose employees under a contract with a fund
        /// type (contratti.TipoEst) have a pay slip in the month, each with its default bank
        /// account and those employees; empty when there is none.
        /// </summary>
        public tAzienda[] GetDati(int mese, int anno, int? idazienda)
        {
            int mesecompetenza = anno * 100 + mese;
            using (var db = new LibreriaDBContext())
            {
                var varianti = db.cedolini
                    .Where(c => c.cedolinitipi.MeseCompetenza == mesecompetenza && c.rapportilavorovarianti.contratti.TipoEst != null && c.rapportilavorovarianti.contratti.TipoEst != ""
                        && (idazienda == null || c.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda))
                    .Select(c => c.rapportilavorovarianti)
                    .Include(v => v.contratti).Include(v => v.livelli)
                    .Include(v => v.rapportilavoro).ThenInclude(r => r.anagrafica)
                    .Include(v => v.rapportilavoro).ThenInclude(r => r.aziende).ThenInclude(a => a.anagrafica)
                    .AsNoTracking().ToList()
                    // One row an employee: the variant of the latest start among the month's slips.
                    .GroupBy(v => v.IdRapportoLavoro).Select(g => g.OrderBy(v => v.Decorrenza).Last());

                var aziende = new List<tAzienda>();
                foreach (var g in varianti.GroupBy(v => v.rapportilavoro.IdAzienda).OrderBy(g => g.Key))
                {
                    var ditta = g.First().rapportilavoro.aziende.anagrafica;
                    var conto = db.conticorrenti.Where(c => c.IdAnagrafica == ditta.Id).OrderByDescending(c => c.swPredefinito == true).FirstOrDefault();
                    var azienda = Azienda(ditta, conto?.Iban);
                    if (azienda.ABI != null)
                        azienda.Banca = getdescrizionebanca(int.Parse(azienda.ABI), int.Parse(azienda.CAB));
                    azienda.Dipendente = g.OrderBy(v => v.rapportilavoro.anagrafica.RagionprineVane).Select(v =>
                    {
                        var matricola = (from e in db.aziendeenti
                                         join ae in db.aziendeattivitaenti on e.Id equals ae.IdAziendeEnti
                                         where ae.IdAttivita == v.IdAziendeAttivita && e.TipoEnte == (int)InfoGlobali.TipoeEnte.INPS
                                         select e.Matricola).FirstOrDefault();
                        var provincia = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni?.FirstOrDefault(c => c.CodiceCatastale == v.CodiceLuogoLavoro)?.CodiceAuto;
                        return Dipendente(v, matricola, provincia);
                    }).ToArray();
                    aziende.Add(azienda);
                }
                return aziende.ToArray();
            }
        }

        /// <summary>
        /// The company by its fiscal code; ABI, CAB, CIN and account are cut from an Italian IBAN
        /// (IT, two check digits, CIN, ABI, CAB, account of twelve).
        /// </summary>
        public static tAzienda Azienda(anagrafica ditta, string iban)
        {
            var azienda = new tAzienda { Identificativo = ditta.CodiceFiscale };
            iban = iban?.Replace(" ", "").ToUpper();
            if (iban != null && iban.Length == 27 && iban.StartsWith("IT"))
            {
                azienda.IBAN = iban;
                azienda.CIN = iban.Substring(4, 1);
                azienda.ABI = iban.Substring(5, 5);
                azienda.CAB = iban.Substring(10, 5);
                azienda.CC = iban.Substring(15);
            }
            return azienda;
        }

        /// <summary>
        /// One employee from the variant in force, its work relationship and person. Dates are
        /// dd/MM/yyyy; the contract's fund type and the level go by the fund's codes, a level the
        /// fund has no code for is left out. Full time is a variant with no part-time hours; a
        /// relationship with an expected end is fixed-term.
        /// </summary>
        public static tDipendente Dipendente(rapportilavorovarianti variante, string matricolainps, string provincialavoro)
        {
            var rapporto = variante.rapportilavoro;
            var persona = rapporto.anagrafica;
            bool determinato = rapporto.DataTerminePrevista != null;
            var d = new tDipendente
            {
                Cognome = persona.Cognome,
                Nome = persona.Nome,
                CF = persona.CodiceFiscale,
                Sesso = persona.Sesso,
                LuogoNascita = persona.LuogoNascita,
                DataNascita = persona.DataNascita?.ToString("dd/MM/yyyy"),
                IDContratto = Codice<tIDContratto>(variante.contratti?.TipoEst) ?? tIDContratto.Item1,
                IDTipologiaLavoro = variante.OrePartTime.GetValueOrDefault() == 0 ? tIDTipologiaLavoro.Item1 : tIDTipologiaLavoro.Item2,
                DataAssunzione = rapporto.DataAssunzione.ToString("dd/MM/yyyy"),
                DataFineContratto = rapporto.DataTerminePrevista?.ToString("dd/MM/yyyy"),
                DataCessazione = rapporto.DataLicenziamento?.ToString("dd/MM/yyyy"),
                Telefono = string.IsNullOrEmpty(persona.NumeroCellulare) ? persona.NumeroTelefono1 : persona.NumeroCellulare,
                Mail = persona.IndirizzoEmail,
                Indirizzo = persona.IndirizzoLegale,
                Civico = persona.NumeroCivicoLegale,
                CAP = persona.CapLegale,
                CodiceComune = persona.ComuneLegale,
                Localita = persona.LocalitaLegale,
                PrvLavorativa = provincialavoro,
                TipoContratto = determinato ? tTIPOCONTRATTO.Item2 : tTIPOCONTRATTO.Item1,
                CodiceContratto = variante.contratti?.Codiceccnl,
                TipoRapporto = variante.IdApprendistato != null ? tTipoRapporto.A : determinato ? tTipoRapporto.T : tTipoRapporto.I,
                CodComuneSedeLavorativa = variante.CodiceLuogoLavoro,
                MatricolaINPS = matricolainps
            };
            var livello = Codice<tLivello>(variante.livelli?.Codice?.Trim());
            d.LivelloSpecified = livello != null;
            d.Livello = livello ?? default;
            return d;
        }

        /// <summary>
        /// The value of a fund code list whose code in the file is the one given; null when none.
        /// </summary>
        private static T? Codice<T>(string codice) where T : struct, Enum
        {
            if (string.IsNullOrEmpty(codice)) return null;
            foreach (var campo in typeof(T).GetFields(System.Reflection.BindingFlags.Public | System.Reflection.BindingFlags.Static))
            {
                var xml = (XmlEnumAttribute)Attribute.GetCustomAttribute(campo, typeof(XmlEnumAttribute));
                if ((xml?.Name ?? campo.Name) == codice) return (T)campo.GetValue(null);
            }
            return null;
        }

        /// <summary>
        /// Builds a bank label as name, a space, then branch.
        /// </summary>
        private string getdescrizionebanca(int abi, int cab)
        {
            StringBuilder res = new StringBuilder();
            using (var datifile = new Libreria.DataContext.LibreriaFilesContext())
            {
                // Bank name from the ABI code alone; it is skipped when the code is not in the
                // table.
                var abiinfo = datifile.tababi.FirstOrDefault(x => x.Abi == abi);
                if (abiinfo != null)
                    res.Append(abiinfo.Descrizione).Append(" ");
                // Branch needs both ABI and CAB, so the branch name can appear without the bank
                // name, or neither; unknown codes give an empty string.
                var cabinfo = datifile.tababicab.FirstOrDefault(x => x.Abi == abi && x.Cab == cab);
                if (cabinfo != null)
                    res.Append(cabinfo.Filiale);
            }
            return res.ToString();
        }
    }
}
