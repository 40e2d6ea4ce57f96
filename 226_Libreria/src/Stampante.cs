/*
 * Picks the printer or fiscal register for a document type by reading `stampantiruoli` rows of
 * that `Tipo` and narrowing them in memory with optional filters. Each lookup passes the rows to
 * `GestioneDB.CopiaProprieta` into new objects inside a short-lived `LibreriaDBContext`, and all
 * filtering runs after the context is gone. The first `ImpostaStampante` overload filters strictly
 * and can fall back to the Windows default printer. The second overload relies on
 * `CercaRuoliStampante`, which mostly applies a filter only when it keeps a match, and climbs the
 * goods-group tree through `CercaGruppoPadre`. The other methods read or update register rows,
 * count registers by IP address and set the system default printer through WMI.
 */
using System;
using System.Linq;
using System.Collections.ObjectModel;
using Libreria.DataContext;
using System.Linq.Expressions;
using Libreria.Model;
using System.Drawing.Printing;
using System.Management;

namespace Libreria
{
    public static class Stampante
    {
        /// <summary>
        /// Strict lookup. A printer is chosen only when exactly one role survives; more than one
        /// gives an empty string. With no match, `SCONTRINO`, `FATTURAHTL` and `RICEVUTAHTL` return
        /// an empty string, and every other type gets the name found by `CercaStampanteDefault`.
        /// </summary>
        public static string ImpostaStampante(string tipo, int? idrisorsa, int? idgruppomerceologico, int? idarticolo, string idaccessi, string tipodocumentomagazzino)
        {
            ObservableCollection<stampantiruoli> stampantiruoli = new ObservableCollection<stampantiruoli>();
            ObservableCollection<stampantiruoli> stampantiruoliselezionati;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (stampantiruoli ruolo in db.stampantiruoli.Where(x => x.Tipo == tipo))
                {
                    stampantiruoli ruoloselezionato = new stampantiruoli();
                    // The new objects are what the filters below work on, because the database
                    // rows are not read again after this context is disposed.
                    GestioneDB.CopiaProprieta<Libreria.Model.stampantiruoli, Libreria.Model.stampantiruoli>(ruolo ,ruoloselezionato);
                    stampantiruoli.Add(ruoloselezionato);
                }
            }

            // This copy is the result kept when the resource id is null or zero, so the later
            // filters still have the full list to narrow.
            stampantiruoliselezionati = new ObservableCollection<stampantiruoli>(stampantiruoli);

            // The resource filter starts from the full list, and each later filter narrows the
            // result of the one before. A null or zero id skips bridator filter entirely.
            if (!(idrisorsa).IsNullOrZero()) stampantiruoliselezionati = new ObservableCollection<stampantiruoli>(stampantiruoli.Where(x => x.IdRisorsa == idrisorsa));
            if (!(idgruppomerceologico).IsNullOrZero()) stampantiruoliselezionati = new ObservableCollection<stampantiruoli>(stampantiruoliselezionati.Where(x => x.IdGruppoMerceologico == idgruppomerceologico));
            if (!(idarticolo).IsNullOrZero()) stampantiruoliselezionati = new ObservableCollection<stampantiruoli>(stampantiruoliselezionati.Where(x => x.IdArticolo == idarticolo));
            if (!String.IsNullOrEmpty(tipodocumentomagazzino)) stampantiruoliselezionati = new ObservableCollection<stampantiruoli>(stampantiruoliselezionati.Where(x => x.TipoDocumentoMagazzino == tipodocumentomagazzino));

            // A snapshot of the list before the access filter, so the fallback below picks from
            // roles that already passed the other filters. Example: one role for terminal `CASSA1`
            // and one with empty `IdAccessi` remain; `idaccessi` `"cassa2"` matches neither, so
            // the empty one is used.
            stampantiruoli = new ObservableCollection<stampantiruoli>(stampantiruoliselezionati);

            if (!String.IsNullOrEmpty(idaccessi))
            {
                // Both sides go through `ToUpper`, so `"cassa1"` matches `"CASSA1"`; roles with a
                // null `IdAccessi` never match here.
                stampantiruoliselezionati = new ObservableCollection<stampantiruoli>(stampantiruoliselezionati.Where(x => x.IdAccessi != null && x.IdAccessi.ToUpper() == idaccessi.ToUpper()));
                if (stampantiruoliselezionati.Count() == 0) stampantiruoliselezionati = new ObservableCollection<stampantiruoli>(stampantiruoli.Where(x => String.IsNullOrEmpty(x.IdAccessi)));  //CONTROLLO SU CUI STAMPARE SE NULLO O IDACCESSI
            }

            if (stampantiruoliselezionati.Count() == 0)
            {
                if (tipo == "SCONTRINO" || tipo == "FATTURAHTL" || tipo == "RICEVUTAHTL") return String.Empty;
                else return CercaStampanteDefault();
            }
            else if (stampantiruoliselezionati.Count() > 1)
                return String.Empty;
            else if (stampantiruoliselezionati.Count() == 1)
            {
                // `First` throws if no printer row has this `IdStampante`.
                stampantiruoli ruolo = stampantiruoliselezionati.First();
                stampanti stampante = new stampanti();
                using (LibreriaDBContext db = new LibreriaDBContext())
                {
                    Libreria.Model.stampanti s = db.stampanti.First(x => x.Id == ruolo.IdStampante);
                    GestioneDB.CopiaProprieta<Libreria.Model.stampanti, Libreria.Model.stampanti>(s, stampante);
                }
                // For receipts the role's `Descrizione` is returned, not the printer name.
                if (tipo != "SCONTRINO") return stampante.NomeStampante;
                else return stampantiruoliselezionati.First().Descrizione;
            }
            else
                return String.Empty;
        }

        /// <summary>
        /// Returns `NomeStampante` only when `CercaRuoliStampante` yields exactly one role; zero or
        /// several give null, unlike the empty string of the other overload. `First` throws if the
        /// printer row is missing.
        /// </summary>
        public static string ImpostaStampante(int? idStrutturaRicettiva, int? sezionale, string tipo, int? idrisorsa, int? idgruppomerceologico, int? idarticolo, string idaccessi, string tipodocumentomagazzino)
        {
            ObservableCollection<stampantiruoli> listaruoli = CercaRuoliStampante(idStrutturaRicettiva, sezionale, tipo, idrisorsa, idgruppomerceologico, idarticolo, idaccessi, tipodocumentomagazzino);

            if (listaruoli.Count() == 1)
            {
                using (LibreriaDBContext db = new LibreriaDBContext())
                {
                    stampanti s = db.stampanti.First(x => x.Id == listaruoli.First().IdStampante);
                    return s.NomeStampante;
                }
            }
            else
                return null;
        }

        /// <summary>
        /// Filters run in a fixed order: structure, `sezionale`, resource, article, goods group,
        /// document type, access. Most are lenient: a filter whose value matches no role is ignored
        /// rather than emptying the list. The article filter and the group step can still remove
        /// roles when nothing matches. The result can hold zero, one or several roles; callers
        /// decide what a count means.
        /// </summary>
        public static ObservableCollection<stampantiruoli> CercaRuoliStampante(int? idStrutturaRicettiva, int? sezionale, string tipo, int? idrisorsa, int? idgruppomerceologico, int? idarticolo, string idaccessi, string tipodocumentomagazzino)
        {
            ObservableCollection<stampantiruoli> stampantiruoli = new ObservableCollection<stampantiruoli>();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (stampantiruoli ruolo in db.stampantiruoli.Where(x => x.Tipo == tipo))
                {
                    stampantiruoli ruoloselezionato = new stampantiruoli();
                    GestioneDB.CopiaProprieta<Libreria.Model.stampantiruoli, Libreria.Model.stampantiruoli>(ruolo, ruoloselezionato);
                    stampantiruoli.Add(ruoloselezionato);
                }
            }

            // Example: if `idStrutturaRicettiva` is 3 and no role has structure 3, the list is
            // left as it was.
            if (!(idStrutturaRicettiva).IsNullOrZero())
            {
                if (stampantiruoli.FirstOrDefault(x => x.IdStrutturaRicettiva == idStrutturaRicettiva) != null)
                    stampantiruoli = new ObservableCollection<stampantiruoli>(stampantiruoli.Where(x => x.IdStrutturaRicettiva == idStrutturaRicettiva));
            }

            if (!(sezionale).IsNullOrZero())
            {
                if (stampantiruoli.FirstOrDefault(x => x.Sezionale == sezionale) != null)
                    stampantiruoli = new ObservableCollection<stampantiruoli>(stampantiruoli.Where(x => x.Sezionale == sezionale));
            }

            if (!(idrisorsa).IsNullOrZero())
            {
                if (stampantiruoli.FirstOrDefault(x => x.IdRisorsa == idrisorsa) != null)
                    stampantiruoli = new ObservableCollection<stampantiruoli>(stampantiruoli.Where(x => x.IdRisorsa == idrisorsa));
            }

            bool ruoloarticoloagganciato = false;

            // A matching article pins the choice and skips the group step. Without a match, only
            // roles with no article are kept, so roles for other articles never apply.
            if (!(idarticolo).IsNullOrZero())
            {
                if (stampantiruoli.FirstOrDefault(x => x.IdArticolo == idarticolo) != null)
                {
                    stampantiruoli = new ObservableCollection<stampantiruoli>(stampantiruoli.Where(x => x.IdArticolo == idarticolo));
                    ruoloarticoloagganciato = true;
                }
                else
                {
                    stampantiruoli = new ObservableCollection<stampantiruoli>(stampantiruoli.Where(x => !x.IdArticolo.HasValue));
                }
            }

            if (!(idgruppomerceologico).IsNullOrZero() && !ruoloarticoloagganciato)
            {
                // The roles are split into group-bound and generic ones. Only the roles of the
                // requested group, or of bridator nearest ancestor that has roles, are added back to
                // the generic ones.
                ObservableCollection<stampantiruoli> listaruoligm = new ObservableCollection<stampantiruoli>(stampantiruoli.Where(x => x.IdGruppoMerceologico.HasValue));
                // Example: group 5 has parent 2, with roles for group 2 and a generic role. Group
                // 5 has none, so `CercaGruppoPadre` adds the group-2 roles, and the step below
                // then drops the generic one.
                stampantiruoli = new ObservableCollection<stampantiruoli>(stampantiruoli.Where(x => !x.IdGruppoMerceologico.HasValue));

                if (listaruoligm.FirstOrDefault(x => x.IdGruppoMerceologico == idgruppomerceologico) != null)
                {
                    foreach (stampantiruoli ruolo in listaruoligm.Where(x => x.IdGruppoMerceologico == idgruppomerceologico))
                        stampantiruoli.Add(ruolo);
                }
                else
                    CercaGruppoPadre(stampantiruoli, listaruoligm, idgruppomerceologico);

                // Once any group-bound role was added back, the generic roles are discarded. They
                // remain only when neither the group nor any ancestor has roles.
                if (stampantiruoli.FirstOrDefault(x => x.IdGruppoMerceologico.HasValue) != null) stampantiruoli = new ObservableCollection<stampantiruoli>(stampantiruoli.Where(x => x.IdGruppoMerceologico.HasValue));
            }

            if (!String.IsNullOrEmpty(tipodocumentomagazzino))
            {
                if (stampantiruoli.FirstOrDefault(x => x.TipoDocumentoMagazzino == tipodocumentomagazzino) != null)
                    stampantiruoli = new ObservableCollection<stampantiruoli>(stampantiruoli.Where(x => x.TipoDocumentoMagazzino == tipodocumentomagazzino));
            }

            if (!String.IsNullOrEmpty(idaccessi))
            {
                // Same case-insensitive comparison as the strict overload. Here a non-matching
                // terminal simply leaves the list unchanged.
                if (stampantiruoli.FirstOrDefault(x => x.IdAccessi != null && x.IdAccessi.ToUpper() == idaccessi.ToUpper()) != null)
                    stampantiruoli = new ObservableCollection<stampantiruoli>(stampantiruoli.Where(x => x.IdAccessi != null && x.IdAccessi.ToUpper() == idaccessi.ToUpper()));
            }


            return stampantiruoli;
        }

        /// <summary>
        /// Walks up `IdParent` one level per call, opening a new context each time. It adds roles
        /// to `listaruoli` in place and stops at the first ancestor that has roles. It also stops
        /// when the group row is missing or has no parent, adding nothing.
        /// </summary>
        private static void CercaGruppoPadre(ObservableCollection<stampantiruoli> listaruoli, ObservableCollection<stampantiruoli> listaruoligm, int? idgruppomerceologico)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                gruppimerce gm = db.gruppimerce.FirstOrDefault(x => x.Id == idgruppomerceologico);
                if(gm != null)
                {
                    if(gm.IdParent.HasValue)
                    {
                        // Only the direct parent is checked at this level; otherwise the search
                        // recurses with the parent id.
                        if (listaruoligm.FirstOrDefault(x => x.IdGruppoMerceologico == gm.IdParent) != null)
                        {
                            foreach (stampantiruoli ruolo in listaruoligm.Where(x => x.IdGruppoMerceologico == gm.IdParent))
                                listaruoli.Add(ruolo);
                        }
                        else
                            CercaGruppoPadre(listaruoli, listaruoligm, gm.IdParent);
                    }
                }
            }
        }

        /// <summary>
        /// Returns new copies of every `SCONTRINO` role, with no filter applied.
        /// </summary>
        public static ObservableCollection<stampantiruoli> LeggiStampanti()
        {
            ObservableCollection<stampantiruoli> listastampantiruoli = new ObservableCollection<stampantiruoli>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (stampantiruoli s in db.stampantiruoli.Where(x => x.Tipo == "SCONTRINO"))
                {
                    stampantiruoli stampanti = new stampantiruoli();
                    Libreria.GestioneDB.CopiaProprieta<Libreria.Model.stampantiruoli, Libreria.Model.stampantiruoli>(s, stampanti);
                    listastampantiruoli.Add(stampanti);
                }
            }
            return listastampantiruoli;
        }

        /// <summary>
        /// Loads the stored role by `Id` and overwrites only `RTMatricola` and `RTModello` before
        /// saving. All other fields of the argument are ignored, and `First` throws if the id is
        /// not found.
        /// </summary>
        public static void AggiornaMatricola(stampantiruoli stampante)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                stampantiruoli s = db.stampantiruoli.First(x => x.Id == stampante.Id);
                s.RTMatricola = stampante.RTMatricola;
                s.RTModello = stampante.RTModello;
                db.SaveChanges();
            }
        }

        /// <summary>
        /// `PrinterSettings` of a new `PrintDocument` refer to the system default printer. When it
        /// does not report itself as default, an empty string is returned.
        /// </summary>
        public static string CercaStampanteDefault()
        {
            string stampantedefault = String.Empty;
            PrintDocument doc = new PrintDocument();
            if (doc.PrinterSettings.IsDefaultPrinter)
                stampantedefault = doc.PrinterSettings.PrinterName;

            return stampantedefault;
        }

        /// <summary>
        /// Queries WMI for all installed printers and calls `SetDefaultPrinter` on the one whose
        /// name matches exactly, case-sensitively. If no name matches, nothing changes.
        /// </summary>
        public static void ImpostaStampante(string nomestampante)
        {
            ManagementObjectSearcher searcher = new ManagementObjectSearcher("SELECT * FROM Win32_Printer");
            ManagementObjectCollection collection = searcher.Get();
            foreach (ManagementObject printerobject in collection)
            {
                if (printerobject["name"].ToString() == nomestampante.ToString()) printerobject.InvokeMethod("SetDefaultPrinter", new object[] { nomestampante });
            }
        }

        /// <summary>
        /// Picks the register for a structure, sezionale and this terminal among `SCONTRINO` roles.
        /// It returns the role only when exactly one survives, otherwise null.
        /// </summary>
        public static stampantiruoli? ImpostaRegistratore(object rg, int idStrutturaRicettiva, int sezionale)
        {
            ObservableCollection<stampantiruoli> listastampantiruoli = new ObservableCollection<stampantiruoli>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (stampantiruoli s in db.stampantiruoli.Where(x => x.Tipo == "SCONTRINO"))
                {
                    stampantiruoli stampanti = new stampantiruoli();
                    Libreria.GestioneDB.CopiaProprieta<Libreria.Model.stampantiruoli, Libreria.Model.stampantiruoli>(s, stampanti);
                    listastampantiruoli.Add(stampanti);
                }
            }

            // The structure filter is lenient, and unlike in `CercaRuoliStampante` it always runs,
            // because the id is not nullable.
            if (listastampantiruoli.FirstOrDefault(x => x.IdStrutturaRicettiva == idStrutturaRicettiva) != null)
                listastampantiruoli = new ObservableCollection<stampantiruoli>(listastampantiruoli.Where(x => x.IdStrutturaRicettiva == idStrutturaRicettiva));

            // Without a sezionale match, only roles with no sezionale stay, so registers bound to
            // another sezionale are excluded.
            if (listastampantiruoli.FirstOrDefault(x => x.Sezionale == sezionale) != null)
                listastampantiruoli = new ObservableCollection<stampantiruoli>(listastampantiruoli.Where(x => x.Sezionale == sezionale));
            else
                listastampantiruoli = new ObservableCollection<stampantiruoli>(listastampantiruoli.Where(x => !x.Sezionale.HasValue));

            // The terminal name from `InfoGlobali` plays the part of `idaccessi`. With no match,
            // only roles without a terminal stay.
            string idaccessi = InfoGlobali.NomeTerminale;
            if (listastampantiruoli.FirstOrDefault(x => x.IdAccessi != null && x.IdAccessi.ToUpper() == idaccessi.ToUpper()) != null)
                listastampantiruoli = new ObservableCollection<stampantiruoli>(listastampantiruoli.Where(x => x.IdAccessi != null && x.IdAccessi.ToUpper() == idaccessi.ToUpper()));
            else
                listastampantiruoli = new ObservableCollection<stampantiruoli>(listastampantiruoli.Where(x => String.IsNullOrEmpty(x.IdAccessi)));

            return (listastampantiruoli.Count() == 1 ? listastampantiruoli[0] : null);
        }

        /// <summary>
        /// Finds the first `SCONTRINO` role whose `RTMatricola` equals the given serial and returns
        /// a copy; null when there is none.
        /// </summary>
        public static stampantiruoli? CercaRegistratore(string matricola)
        {
            stampantiruoli? stampanti = null;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                stampantiruoli s = db.stampantiruoli.FirstOrDefault(x => x.Tipo == "SCONTRINO" && x.RTMatricola == matricola);
                if (s != null)
                {
                    stampanti = new stampantiruoli();
                    Libreria.GestioneDB.CopiaProprieta<Libreria.Model.stampantiruoli, Libreria.Model.stampantiruoli>(s, stampanti);
                }
            }
            return stampanti;
        }

        /// <summary>
        /// Counts receipt registers, leaving out those with `RTTipo` `"DNRRT"` and counting each
        /// `RTIndirizzoIP` once. Example: three rows with addresses A, A and B give 2.
        /// </summary>
        public static int NumeroRT()
        {
            int numero = 0;
            ObservableCollection<stampantiruoli> stampantiruoli = new ObservableCollection<stampantiruoli>();
            stampantiruoli RTnoapiscr = new stampantiruoli();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (stampantiruoli reg in db.stampantiruoli.Where(x => x.Tipo == "SCONTRINO"))
                {
                    if (reg.RTTipo != "DNRRT")
                    {
                        // A role is kept only if no earlier kept role has the same address, so two
                        // rows with a null address also count once.
                        if (stampantiruoli.FirstOrDefault(x => x.RTIndirizzoIP == reg.RTIndirizzoIP) == null)
                        {
                            RTnoapiscr = new stampantiruoli();
                            Libreria.GestioneDB.CopiaProprieta<Libreria.Model.stampantiruoli, Libreria.Model.stampantiruoli>(reg, RTnoapiscr);
                            stampantiruoli.Add(RTnoapiscr);
                        }
                    }
                }
                numero = stampantiruoli.Count();
            }
            return numero;

        }

    }
}
