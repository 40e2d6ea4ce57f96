/*
 * Loads, saves and deletes journal entries, which are made of a header row, VAT lines and account
 * lines. Each method opens its own LibreriaDBContext and disposes it before returning. Reads turn
 * rows into model objects held in ObservableCollections, either through CopiaProprieta or, for
 * account lines with their joined descriptions, through a hand-written SQL reader. The save
 * methods share one pattern: Id 0 adds a new row, any other Id overwrites the stored row, and
 * after a successful Salvadati the generated Id is written back to the caller's object. Deletes
 * first remove dependent rows and then the line or header, all committed by one final save.
 */
using LibreriaContabilita.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Data.Common;
using System.Xml.Linq;
using System.Data.SqlClient;
using GestioneAnagrafica;
using System.Data;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace LibreriaContabilita
{
    public static partial class MovimentiContabili
    {
        /// <summary>
        /// Builds the VAT lines of entry id joined to codiciiva on the code, so this is an inner
        /// join and a VAT line whose code has no row in codiciiva is left out of the result.
        /// </summary>
        public static ObservableCollection<Primanotaiva> GetPNIva(int id)
        {
            var ObsErSI = new ObservableCollection<Primanotaiva>();
            using (var dbc = new Libreria.DataContext.LibreriaDBContext())
            {
                var gg = (from Tiva in dbc.primanotaiva join codiva in dbc.codiciiva on Tiva.CodiceIva equals codiva.Codice where Tiva.IdPrimaNota == id select new { rigoiva = Tiva, DescrizioneCodiceIva = codiva.Descrizione, codiva.Aliquota }).ToList();
                foreach (var uu in gg)
                {
                    Primanotaiva ert = new();
                    // The first copy takes the stored columns. The second passes the whole
                    // projection, which carries DescrizioneCodiceIva and Aliquota next to the row.
                    Libreria.GestioneDB.CopiaProprieta(uu.rigoiva, ert);
                    Libreria.GestioneDB.CopiaProprieta(uu, ert);
                    ert.CodiceIva = ert.CodiceIva.ToUpper();
                    // The rate from codiciiva is assigned only when IsNullOrZero is false;
                    // otherwise Aliquota keeps whatever the copies left.
                    if (!uu.Aliquota.IsNullOrZero()) ert.Aliquota = uu.Aliquota.Value;
                    ObsErSI.Add(ert);
                }
            }
            return ObsErSI;
        }
        /// <summary>
        /// Unlike GetPNConti, this returns only the stored columns with no joined descriptions and
        /// no order by, so the line order is whatever the database returns.
        /// </summary>
        public static ObservableCollection<Primanotaconti> LeggiPNConti(int? idmovcon)
        {
            var ObsErSI = new ObservableCollection<Primanotaconti>();
            using (var dbc = new Libreria.DataContext.LibreriaDBContext())
            {
                var gg = (from Tpm in dbc.primanotaconti where Tpm.IdPrimaNota == idmovcon select new { mc = Tpm }).ToList();
                foreach (var uu in gg)
                {
                    Primanotaconti ert = new();
                    Libreria.GestioneDB.CopiaProprieta(uu.mc, ert);
                    ObsErSI.Add(ert);
                }
            }
            return ObsErSI;
        }

        /// <summary>
        /// The account lines of the entry idprimanota in line order, as the entry screen shows
        /// them: besides the stored columns, the kind of account (DescrizioneTipo) and the code and
        /// description of the ledger card (G lines) or of the customer or supplier (the others).
        /// </summary>
        public static ObservableCollection<Primanotaconti> GetPNConti(int idprimanota)
        {
            var lista = new ObservableCollection<Primanotaconti>();
            using (var dbc = new Libreria.DataContext.LibreriaDBContext())
            {
                // LEFT OUTER joins keep every account line, even when its card is missing; the
                // joined columns then come back as NULL.
                string query = "select primanotaconti.*, ";
                query += "anagrafica.RagionprineVane as DescrizioneClifor, clifor.Codice as ContoClifor, ";
                query += "schedecontabili.Descrizione as DescrizioneSchedaContabile, schedecontabili.Codice as ContoScheda ";
                query += "from primanotaconti ";
                // TipoConto is part of each join condition, so the same IdScheda is looked up in
                // schedecontabili only for G lines and in clifor for any other type. For example,
                // IdScheda 15 with type G fills DescrizioneSchedaContabile and leaves
                // DescrizioneClifor NULL.
                query += "LEFT OUTER join schedecontabili on schedecontabili.id = primanotaconti.IdScheda and primanotaconti.TipoConto = 'G' ";
                query += "LEFT OUTER join clifor on clifor.id = primanotaconti.IdScheda and primanotaconti.TipoConto <> 'G' ";
                query += "LEFT OUTER join anagrafica on anagrafica.id = clifor.IdAnagrafica ";
                query += "where primanotaconti.IdPrimaNota = @idprimanota ";
                query += "order by primanotaconti.Rigo, primanotaconti.Id";
                using (var cmd = dbc.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    // The entry id is bound as an Int32 parameter instead of being concatenated
                    // into the text.
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idprimanota", idprimanota, DbType.Int32));
                    // The command is created on the raw connection, so the connection must be
                    // opened through the context before ExecuteReader.
                    dbc.Database.OpenConnection();
                    using (var dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            Primanotaconti primanotaconti = new Primanotaconti();
                            // Id, IdPrimaNota, Rigo, TipoConto and IdScheda are cast without a
                            // DBNull check, so a NULL in any of them raises an
                            // InvalidCastException.
                            primanotaconti.Id = (Int32)dr["Id"];
                            primanotaconti.IdPrimaNota = (Int32)dr["IdPrimaNota"];
                            primanotaconti.Rigo = (Int32)dr["Rigo"];
                            primanotaconti.TipoConto = (String)dr["TipoConto"];
                            primanotaconti.DescrizioneTipo = DescrizioneTipoConto(primanotaconti.TipoConto);
                            primanotaconti.IdScheda = (Int32)dr["IdScheda"];
                            // Each remaining column is assigned only when it is not DBNull;
                            // otherwise the property keeps its Primanotaconti default.
                            if (!(dr["DescrizioneRigo"] == DBNull.Value))
                                primanotaconti.DescrizioneRigo = (String)dr["DescrizioneRigo"];
                            if (!(dr["ImportoDare"] == DBNull.Value))
                                primanotaconti.ImportoDare = (decimal)dr["ImportoDare"];
                            if (!(dr["ImportoAvere"] == DBNull.Value))
                                primanotaconti.ImportoAvere = (decimal)dr["ImportoAvere"];
                            if (!(dr["swAnnullabile"] == DBNull.Value))
                                primanotaconti.swAnnullabile = (bool)dr["swAnnullabile"];
                            if (!(dr["DataInizioRateo"] == DBNull.Value))
                                primanotaconti.DataInizioRateo = (DateTime)dr["DataInizioRateo"];
                            if (!(dr["DataFineRateo"] == DBNull.Value))
                                primanotaconti.DataFineRateo = (DateTime)dr["DataFineRateo"];
                            if (!(dr["NumeroGiornaleBollato"] == DBNull.Value))
                                primanotaconti.NumeroGiornaleBollato = (Int32)dr["NumeroGiornaleBollato"];
                            if (!(dr["SegnoCausale"] == DBNull.Value))
                                primanotaconti.SegnoCausale = (String)dr["SegnoCausale"];
                            if (!(dr["CalcoloDateRateiRisconti"] == DBNull.Value))
                                primanotaconti.CalcoloDateRateiRisconti = (String)dr["CalcoloDateRateiRisconti"];
                            if (!(dr["swRateoRiscontoNoContabilita"] == DBNull.Value))
                                primanotaconti.swRateoRiscontoNoContabilita = (bool)dr["swRateoRiscontoNoContabilita"];
                            if (!(dr["IdSchedaSchedaContabile"] == DBNull.Value))
                                primanotaconti.IdSchedaSchedaContabile = (int)dr["IdSchedaSchedaContabile"];
                            if (!(dr["IdSchedaClifor"] == DBNull.Value))
                                primanotaconti.IdSchedaClifor = (int)dr["IdSchedaClifor"];
                            if (!(dr["DescrizioneSchedaContabile"] == DBNull.Value))
                                primanotaconti.DescrizioneSchedaContabile = (string)dr["DescrizioneSchedaContabile"];
                            if (!(dr["DescrizioneClifor"] == DBNull.Value))
                                primanotaconti.DescrizioneClifor = (string)dr["DescrizioneClifor"];
                            // ContoScheda and ContoClifor come from the Codice columns and are
                            // cast to int, so those codes must be stored as integers.
                            if (!(dr["ContoScheda"] == DBNull.Value))
                                primanotaconti.ContoScheda = (int)dr["ContoScheda"];
                            if (!(dr["ContoClifor"] == DBNull.Value))
                                primanotaconti.ContoClifor = (int)dr["ContoClifor"];
                            lista.Add(primanotaconti);
                        }
                        dr.Close();
                    }
                }
            }
            return lista;
        }

        /// <summary>
        /// Saves the header and returns the Salvadati result. When it succeeds, itemdarec.Id holds
        /// the database Id, which lines saved afterwards can use as IdPrimaNota.
        /// </summary>
        public static bool AggiornaPN(Primanota itemdarec)
        {
            using (var dbc = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.primanota rxdoc = null;
                if (itemdarec.Id == 0) // nuovo)
                    rxdoc = new Libreria.Model.primanota();
                else
                    rxdoc = dbc.primanota.Where(z => z.Id == itemdarec.Id).FirstOrDefault();

                // A zero in any of the three optional references means none and becomes null. This
                // also changes the caller's object, and it has to happen before the copy so the
                // nulls reach the entity.
                if (itemdarec.IdAppaltoCommessa == 0)
                    itemdarec.IdAppaltoCommessa = null;
                if (itemdarec.IdCantiere == 0)
                    itemdarec.IdCantiere = null;
                if (itemdarec.IdCentrocosto == 0)
                    itemdarec.IdCentrocosto = null;

                Libreria.GestioneDB.CopiaProprieta(itemdarec, rxdoc);
                if (itemdarec.Id == 0) // nuovo)
                    dbc.primanota.Add(rxdoc);

                bool okok = Libreria.GestioneDB.Salvadati(dbc);
                // The Id is written back only after a successful save, because only then has the
                // database assigned it to a new row.
                if (okok) // se è andato tutto bene devo passare il nuovo ID
                    itemdarec.Id = rxdoc.Id;
                return okok;
            }
        }

        /// <summary>
        /// Same add-or-update pattern as AggiornaPN but with no return value. For a new line the
        /// caller can tell it succeeded only because Id is no longer 0.
        /// </summary>
        public static void AggiornoIva(Primanotaiva itemdarec)
        {
            using (var dbc = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.primanotaiva rxdoc = null;
                if (itemdarec.Id == 0) // nuovo)
                    rxdoc = new Libreria.Model.primanotaiva();
                else
                    rxdoc = dbc.primanotaiva.Where(z => z.Id == itemdarec.Id).FirstOrDefault();

                Libreria.GestioneDB.CopiaProprieta(itemdarec, rxdoc);
                if (itemdarec.Id == 0) // nuovo)
                    dbc.primanotaiva.Add(rxdoc);

                bool okok = Libreria.GestioneDB.Salvadati(dbc);
                if (okok) // se  andato tutto bene devo passare il nuovo ID
                    itemdarec.Id = rxdoc.Id;
            }
        }
        /// <summary>
        /// Saves one account line with the same add-or-update pattern, and it also fills the typed
        /// card ids and stores zero amounts as NULL.
        /// </summary>
        public static void AggiornoSottoconto(Primanotaconti itemdarec)
        {
            using (var _DbContext = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.primanotaconti rxdoc = null;
                if (itemdarec.Id == 0) // nuovo)
                    rxdoc = new Libreria.Model.primanotaconti();
                else
                    rxdoc = _DbContext.primanotaconti.Where(z => z.Id == itemdarec.Id).FirstOrDefault();

                // Runs before the copy so that the typed ids set on itemdarec are carried into the
                // entity.
                AggiornaIdSchedaConti(itemdarec);
                Libreria.GestioneDB.CopiaProprieta(itemdarec, rxdoc);
                // Zero amounts become NULL only on the entity; the caller's object keeps 0. For
                // example, a line with ImportoDare 100 and ImportoAvere 0 is stored with
                // ImportoAvere NULL.
                if (rxdoc.ImportoDare == 0)
                    rxdoc.ImportoDare = null;
                if (rxdoc.ImportoAvere == 0)
                    rxdoc.ImportoAvere = null;
                if (itemdarec.Id == 0) // nuovo)
                    _DbContext.primanotaconti.Add(rxdoc);

                bool okok = Libreria.GestioneDB.Salvadati(_DbContext);
                if (okok) // se  andato tutto bene devo passare il nuovo ID
                    itemdarec.Id = rxdoc.Id;
            }
        }
        /// <summary>
        /// Splits IdScheda into IdSchedaSchedaContabile for G lines and IdSchedaClifor for any
        /// other type. For example, IdScheda 42 with type G gives 42 and null.
        /// </summary>
        static void AggiornaIdSchedaConti(Primanotaconti itemdarec)
        {
            // Both ids are cleared first so that a line whose type changed does not keep the id of
            // its old card. An IdScheda of 0 leaves both null.
            itemdarec.IdSchedaSchedaContabile = null;
            itemdarec.IdSchedaClifor = null;
            if (itemdarec.IdScheda != 0)
            {
                if (itemdarec.TipoConto == "G") // scheda 
                    itemdarec.IdSchedaSchedaContabile = itemdarec.IdScheda;
                else
                    itemdarec.IdSchedaClifor = itemdarec.IdScheda;
            }
        }


        /// <summary>
        /// Stores the XML file name on the header of entry idpn. First throws when no such entry
        /// exists, and SaveChanges is called directly, so failures surface as exceptions rather
        /// than as a bool.
        /// </summary>
        public static void AggionaPNXML(int idpn, string nomexml)
        {
            using (var dbc = new Libreria.DataContext.LibreriaDBContext())
            {
                var rxdoc = dbc.primanota.Where(x => x.Id == idpn).First();
                rxdoc.NomeFileXmlFE = nomexml;
                dbc.SaveChanges();
            }
        }

        /// <summary>
        /// Deletes entry id together with its dependent records. The optional arguments say which
        /// extra records exist: an open item, a certificate and its tax, and asset data whose kind
        /// is given by tipocespite.
        /// </summary>
        public static bool CancellaPN(int id, bool swpartite = false, int idpartita = 0, int idcertificazione = 0, string tipocespite = null)
        {
            using (var _DbContext = new Libreria.DataContext.LibreriaDBContext())
            {
                // The open item is deleted only when swpartite is set and idpartita is non-zero.
                if (swpartite && idpartita != 0)
                    Libreria.PartiteAperte.CancellaPartita(idpartita);

                if (idcertificazione != 0)
                {
                    // The certificate is deleted by its own id, while the tax is deleted by the
                    // entry id.
                    CancellaCertificazione(idcertificazione);
                    CancellaTributo(id);
                }
                // With A, each asset record linked to the entry is removed along with all of its
                // movements.
                if (tipocespite == "A")
                {
                    // The projection loads each asset's cespitimovimenti through the navigation
                    // property, so the movements are in hand before their asset is removed.
                    var rxcespi = (from Tcespite in _DbContext.cespitianagrafica where Tcespite.IdPrimaNota == id select new { cespite = Tcespite, movimenti = Tcespite.cespitimovimenti.ToList() }).ToList();
                    foreach (var yy in rxcespi)
                    { // queste cancellazioni da cespiti sono le prime perch non si hanno delete cascade poi si devono gestire eventuali pn collegate ai movimenti che si tolgono come la pn, primanota_id puo annullarsi a seguito delete
                        foreach (var yyy in yy.movimenti)
                        {
                            _DbContext.cespitimovimenti.Remove(yyy);
                        }
                        _DbContext.cespitianagrafica.Remove(yy.cespite);
                    }
                }
                // M and V run the same code: only movements pointing at this entry are removed,
                // and the asset records stay. Any other value, including null, touches no asset
                // data.
                if (tipocespite == "M") // metto movimenti manuali senza aver registrato il cespite
                {
                    var rxcespmov = (from Tcespmov in _DbContext.cespitimovimenti where Tcespmov.IdPrimaNota == id select new { movimento = Tcespmov }).ToList();
                    foreach (var yy in rxcespmov)
                    {
                        _DbContext.cespitimovimenti.Remove(yy.movimento);
                    }
                }
                if (tipocespite == "V") // vendita cespite chiusura cespite
                {
                    var rxcespmov = (from Tcespmov in _DbContext.cespitimovimenti where Tcespmov.IdPrimaNota == id select new { movimento = Tcespmov }).ToList();
                    foreach (var yy in rxcespmov)
                    {
                        _DbContext.cespitimovimenti.Remove(yy.movimento);
                    }
                }

                // Intrastat rows and electronic invoice detail rows of the entry are removed
                // before the entry itself.
                var rxintra = _DbContext.intrastat.Where(Tintra => Tintra.IdPrimaNota == id).ToList();
                foreach (var xx in rxintra)
                {
                    _DbContext.intrastat.Remove(xx);
                }

                var rxfe = _DbContext.primanotadettagliofe.Where(Tfe => Tfe.IdPrimaNota == id).ToList();
                foreach (var xx in rxfe)
                {
                    _DbContext.primanotadettagliofe.Remove(xx);
                }


                // Each account line first has bridator payments, cost allocations and accruals cleared
                // by bridator Id, before the line itself is marked for removal.
                var rxdettag = _DbContext.primanotaconti.Where(Tconti => Tconti.IdPrimaNota == id).ToList();
                foreach (var xx in rxdettag)
                {
                    Libreria.PartiteAperte.CancellaIncassi(xx.Id); // ho eliminato o azzerato gli incassi
                    CancellaCosti(xx.Id);
                    CancellaRateiRisconti(xx.Id);
                    _DbContext.primanotaconti.Remove(xx);
                }

                // VAT lines need no extra cleanup and are only marked for removal.
                var rxdettvat = _DbContext.primanotaiva.Where(Tiva => Tiva.IdPrimaNota == id).ToList();
                foreach (var xx in rxdettvat)
                {
                    _DbContext.primanotaiva.Remove(xx);
                }
                var rxdoc = _DbContext.primanota.Where(z => z.Id == id).FirstOrDefault();
                if (rxdoc != null)
                {
                    // The log text joins the fiscal year, the short registration date and the
                    // registration number with hyphens. It is written before the save is
                    // attempted.
                    Libreria.Varie.RegistraLogOperazione("PrimaNota", "Cancellata registrazione " + rxdoc.Esercizio.ToString() + "-" + rxdoc.DataRegistrazione.ToShortDateString() + "-" + rxdoc.NumeroRegistrazione.ToString());
                    _DbContext.primanota.Remove(rxdoc);
                }

                // Every Remove made in this context is committed together by this single save, and
                // its result is the method's result.
                return Libreria.GestioneDB.Salvadati(_DbContext);
            }
        }

        /// <summary>
        /// Deletes one account line, first clearing the payments, costs and accruals tied to its
        /// Id, the same steps CancellaPN applies to each line.
        /// </summary>
        public static bool CancellaConto(Primanotaconti ContoCorrente)
        {
            using (var dbc = new Libreria.DataContext.LibreriaDBContext())
            {
                var rxdel = dbc.primanotaconti.Where(z => z.Id == ContoCorrente.Id).FirstOrDefault();
                // When no row has this Id, nothing is removed and the result of saving an empty
                // change set is returned.
                if (rxdel != null)
                {
                    Libreria.PartiteAperte.CancellaIncassi(ContoCorrente.Id);
                    CancellaCosti(ContoCorrente.Id);
                    CancellaRateiRisconti(ContoCorrente.Id);
                    dbc.primanotaconti.Remove(rxdel);
                }
                return Libreria.GestioneDB.Salvadati(dbc);
            }
        }

        /// <summary>
        /// Deletes one VAT line by Id with no dependent cleanup. A missing row again just returns
        /// the result of saving no changes.
        /// </summary>
        public static bool CancellaIva(Primanotaiva IvaCorrente)
        {
            using (var dbc = new Libreria.DataContext.LibreriaDBContext())
            {
                var rxdel = dbc.primanotaiva.Where(z => z.Id == IvaCorrente.Id).FirstOrDefault();
                if (rxdel != null)
                    dbc.primanotaiva.Remove(rxdel);
                return Libreria.GestioneDB.Salvadati(dbc);
            }

        }


    }
}
