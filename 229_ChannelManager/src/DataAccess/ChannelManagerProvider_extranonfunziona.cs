/*
 * Moves reservation and till data between the hotel database reached through
 * NuovaConnessioneZENRELOR and the export table reached through NuovaConnessioneCS.
 * updateprenotazioni drives the import side. Each exported reservation row is either inserted
 * (state 'CO', with a detail line and a resource-type line) or cancelled (state set to 'CA'), and
 * is then flagged as processed. The till-side helpers each read one cassa record by id. They
 * resolve guest and client mapping ids, the channel reservation number with its "_2" marker, stay
 * dates, and totals split into stay ('A' service type), extras and restaurant lines. Every helper
 * opens its own connection or context per call, and the only class state read here is lastidcassa.
 */
using ChannelManager.Commons;
using ChannelManager.Model;
using ChannelManager.Model.ZenleVex;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data.SqlClient;
using System.Linq;
using System.Net.NetworkInformation;
using System.Text;
using System.Text.Json;
using System.Xml.Serialization;
using static System.Convert;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        private string ServerCS = "dbserver01.example";
        private string DBCS = "scambio_dati";
        private string User = "<db-user>";
        private string PWD = "<db-password>";

        ObservableCollection<Tipologierisorse> listatipologie = new();
        ObservableCollection<Risorse> listacamere = new();
        ObservableCollection<Servizi> listaservizi = new();
        ObservableCollection<Reparti> listareparti = new();
        public ChannelManagerProvider()
        {
        }





        #region esporta prenotazioni

        /// <summary>
        /// Reads a till record's reservation start and end dates through the entity context. The
        /// join is inner, so a till with no linked reservation, or an unknown till id, yields no
        /// result. In that case checkin and checkout keep the values the caller passed.
        /// </summary>
        private void getdatesoggiorno(int idcassa, ref DateTime checkin, ref DateTime checkout)
        {
            using (LibreriaDBContext ctx = new())
            {
                var soggiorno = (from cassa in ctx.cassa
                                    join prenotazioni in ctx.prenotazioni on cassa.IdPrenotazioni equals prenotazioni.Id
                                    where cassa.Id == idcassa
                                    select new
                                    {
                                        DataInizio = prenotazioni.DataInizio,
                                        DataFine = prenotazioni.DataFine
                                    }).FirstOrDefault();
                if (soggiorno is not null)
                {
                    checkin = soggiorno.DataInizio;
                    checkout = soggiorno.DataFine;
                }

            }
        }


        #endregion


        #region esporta movimenti di cassa

        /// <summary>
        /// Returns a till's document number as text, e.g. 1457 becomes "1457". The id must exist
        /// and numerodocumento must be a non-null int. The result of Read isn't checked, so with no
        /// row GetInt32 throws.
        /// </summary>
        private string getnumerocassa(int idcassa)
        {
            using (SqlConnection cn = NuovaConnessioneZENRELOR())
            {
                using (var cmd = new SqlCommand("select numerodocumento from cassa where id =@id")
                {
                    Connection = cn
                })
                {
                    cmd.Parameters.AddWithValue("@id", idcassa);
                    using (SqlDataReader reader = cmd.ExecuteReader())
                    {
                        reader.Read();
                        var val = reader.GetInt32(0);
                        return val.ToString();
                    }
                }
            }
        }
        /// <summary>
        /// Fills the guest id, the reservation id and the second-reservation flag from a till
        /// record. When no row matches, every ref argument keeps bridator incoming value.
        /// </summary>
        private void valorizzaanagrafichecassanoclifor(int idcassa, ref int idcorsista, ref int idcliente, ref int idprenotazione, ref bool swidprenotazione2)
        {
            using (SqlConnection cn = NuovaConnessioneZENRELOR())
            {
                // Uses inner joins to the reservation and its guest registry row. A till with
                // either one missing returns no rows, which leaves every ref argument as passed.
                var sqlstringa = "select corsista.Idmappatura, prenotazioni.idchannelmanager from cassa join prenotazioni on prenotazioni.Id = cassa.IdPrenotazioni" +
                              " join anagrafica as corsista on prenotazioni.IdAnagrafica = corsista.Id where cassa.id = @id";
                using (var cmd = new SqlCommand(sqlstringa)
                {
                    Connection = cn
                })
                {
                    cmd.Parameters.AddWithValue("@id", idcassa);
                    using (SqlDataReader reader = cmd.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            reader.Read();
                            idcorsista = reader.GetInt32(0);
                            // Both idcorsista and idcliente take column 0, the guest's mapping id,
                            // because this query has no client join.
                            idcliente = reader.GetInt32(0);
                            var idreservation = reader.GetString(1);
                            // A channel id containing "_2" marks a second reservation, so "1234_2"
                            // becomes 1234 with the flag set. The flag is only ever set to true
                            // here, never cleared, so callers must pass false. int.Parse throws on
                            // any remaining non-numeric text.
                            if (idreservation.Contains("_2"))
                            {
                                idreservation = idreservation.Replace("_2", "");
                                swidprenotazione2 = true;
                            }
                            idprenotazione = int.Parse(idreservation);
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Sums quantity times unit price over the till's detail lines whose article service type
        /// is not 'A'. For example, lines of 2 × 3.50 and 1 × 10.00 give 17.00. Returns 0 when no
        /// lines match.
        /// </summary>
        public decimal gettotaleextra(int idcassa)
        {
            decimal ris = 0;
            using (SqlConnection cn = NuovaConnessioneZENRELOR())
            {
                // Under SQL comparison rules, articles with a NULL htlTipoServizio fail the <>
                // test. They are therefore left out here, and also out of the = 'A' test in
                // gettotalesoggiorno.
                var sqlstring = "select quantita, valoreunitario from cassadettaglio join articoli" +
                              " on cassadettaglio.IdServizi = articoli.Id join cassa on cassa.Id = cassadettaglio.IdCassa where articoli.htlTipoServizio <> 'A'" +
                              " and cassa.id = @id";
                using (var cmd = new SqlCommand(sqlstring)
                {
                    Connection = cn
                })
                {
                    cmd.Parameters.AddWithValue("@id", idcassa);
                    using (SqlDataReader reader = cmd.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            while (reader.Read())
                            {
                                // Lines with a null quantity or unit price are skipped rather than
                                // counted as zero. GetDecimal requires both columns to be
                                // decimal-typed.
                                if (!reader.IsDBNull(0) && !reader.IsDBNull(1))
                                {
                                    ris += reader.GetDecimal(0) * reader.GetDecimal(1);
                                }
                            }
                        }
                    }
                }
            }
            return ris;
        }
        /// <summary>
        /// Computes the same sum as gettotaleextra, narrowed to lines posted to department 54.
        /// Every line counted here is also counted in gettotaleextra for the same till.
        /// </summary>
        private decimal gettotaleristorante(int idcassa)
        {
            decimal ris = 0;
            using (SqlConnection cn = NuovaConnessioneZENRELOR())
            {
                var sqlstring = "select Quantita, Valoreunitario from cassadettaglio join articoli on cassadettaglio.IdServizi = articoli.Id" +
                              " join cassa on cassa.Id = cassadettaglio.IdCassa" +
                              " join reparti on cassadettaglio.IdReparto = reparti.Id where articoli.htlTipoServizio <> 'A' and reparti.Id = 54 and cassa.id = @id";
                using (var cmd = new SqlCommand(sqlstring)
                {
                    Connection = cn
                })
                {
                    cmd.Parameters.AddWithValue("@id", idcassa);
                    using (SqlDataReader reader = cmd.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            while (reader.Read())
                            {
                                if (!reader.IsDBNull(0) && !reader.IsDBNull(1))
                                {
                                    ris += reader.GetDecimal(0) * reader.GetDecimal(1);
                                }
                            }
                        }
                    }
                }
            }
            return ris;
        }
        /// <summary>
        /// Sums the stay lines (service type 'A') of a till and returns their total quantity in
        /// notti. For example, one line of 3 × 80.00 gives 240.00 with notti 3. notti is 0 when
        /// nothing matches.
        /// </summary>
        public decimal gettotalesoggiorno(int idcassa, out decimal notti)
        {
            notti = 0;
            decimal ris = 0;
            using (SqlConnection cn = NuovaConnessioneZENRELOR())
            {
                var sqlstring = "select quantita, valoreunitario from cassadettaglio join articoli" +
                              " on cassadettaglio.IdServizi = articoli.Id join cassa on cassa.Id = cassadettaglio.IdCassa where articoli.htlTipoServizio = 'A'" +
                              " and cassa.id = @id";
                using (var cmd = new SqlCommand(sqlstring)
                {
                    Connection = cn
                })
                {
                    cmd.Parameters.AddWithValue("@id", idcassa);
                    using (SqlDataReader reader = cmd.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            while (reader.Read())
                            {
                                if (!reader.IsDBNull(0) && !reader.IsDBNull(1))
                                {
                                    ris += reader.GetDecimal(0) * reader.GetDecimal(1);
                                    // notti adds every stay line's quantity, so lines of 2 and 1
                                    // give 3.
                                    notti += reader.GetDecimal(0);
                                }
                            }
                        }
                    }
                }
            }
            return ris;
        }


        /// <summary>
        /// Resolves a till record into guest mapping id, client mapping id, channel reservation
        /// number and second-reservation flag. A missing guest mapping is reported through
        /// numeroerrore. All joins are inner, so a till lacking a client, client registry row or
        /// guest row returns nothing, and every ref stays as passed.
        /// </summary>
        private void valorizzaanagrafichecassa(int idcassa, ref int idcorsista, ref int idcliente, ref int idprenotazione, ref bool swidprenotazione2, ref int? numeroerrore)
        {
            using (SqlConnection cn = NuovaConnessioneZENRELOR())
            {
                var sqlstringa = "select corsista.Idmappatura, cliente.Idmappatura, prenotazioni.idchannelmanager, prenotazioni.Progressivo, cassa.swdifferito from cassa join prenotazioni on prenotazioni.Id = cassa.IdPrenotazioni" +
                              " join clifor on prenotazioni.IdClifor = clifor.Id" +
                              " join anagrafica as cliente on clifor.IdAnagrafica = cliente.Id" +
                              " join anagrafica as corsista on prenotazioni.IdAnagrafica = corsista.Id" +
                              " where cassa.id = @id";
                using (var cmd = new SqlCommand(sqlstringa)
                {
                    Connection = cn
                })
                {
                    cmd.Parameters.AddWithValue("@id", idcassa);
                    using (SqlDataReader reader = cmd.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            reader.Read();
                            // With no guest mapping id, idcorsista is left unchanged and
                            // numeroerrore receives the reservation's Progressivo. A null
                            // Progressivo would make GetInt32 throw.
                            if (reader.IsDBNull(0))
                                numeroerrore = reader.GetInt32(3);
                            else
                                idcorsista = reader.GetInt32(0);
                            if (!reader.IsDBNull(1))
                                idcliente = reader.GetInt32(1);
                            else
                                idcliente = 0;
                            // The client id survives only for deferred tills. A NULL swdifferito
                            // counts as false, so idcliente becomes 0 whenever the till isn't
                            // flagged deferred, even when a mapping id exists.
                            var swdifferito = (!reader.IsDBNull(4)) && reader.GetBoolean(4);
                            if (!swdifferito)
                                idcliente = 0;
                            // Uses the same "_2" handling as valorizzaanagrafichecassanoclifor.
                            // The channel id column must hold non-null text for GetString.
                            var idreservation = reader.GetString(2);
                            if (idreservation.Contains("_2"))
                            {
                                idreservation = idreservation.Replace("_2", "");
                                swidprenotazione2 = true;
                            }
                            idprenotazione = int.Parse(idreservation);
                        }
                    }
                }
            }
        }
        #endregion

        #region esporta le prenotazioni
        /// <summary>
        /// Lists till ids greater than lastidcassa whose reservation has an idchannelmanager set.
        /// There is no ORDER BY, so the database chooses the row order and callers should not
        /// assume ascending ids. Returns an empty list when none qualify.
        /// </summary>
        private List<int> getidcassa()
        {
            var ris = new List<int>();
            using (SqlConnection cn = NuovaConnessioneZENRELOR())
            {
                var sqlstrimg = "select cassa.id from cassa join prenotazioni on prenotazioni.id = cassa.idprenotazioni" +
                              " where prenotazioni.idchannelmanager is not null and cassa.id>@id";
                using (var cmd = new SqlCommand(sqlstrimg)
                {
                    Connection = cn
                })
                {
                    cmd.Parameters.AddWithValue("@id", lastidcassa);
                    using (SqlDataReader reader = cmd.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            while (reader.Read())
                                ris.Add(reader.GetInt32(0));
                        }
                    }
                }
            }
            return ris;
        }
        /// <summary>
        /// Applies exported reservation rows in list order. Status "N" inserts, "X" cancels, and
        /// any other status changes nothing in the hotel data. Returns one line for each
        /// cancellation that found nothing, or an empty string.
        /// </summary>
        private string updateprenotazioni(List<Prenotazioni> prenotazioni)
        {
            var stringa = new StringBuilder();
            foreach (var item in prenotazioni)
            {
                switch (item.statoRec)
                {

                    case "N":

                        insertprenotazione(item);
                        break;
                    case "X":
                        // Only a reservation not already in state 'CA' is found. Cancelling the
                        // same channel id twice therefore produces the message on the second pass,
                        // unless another active copy exists.
                        var id = getidprenotazioneZENRELOR(item.idprenotazione);
                        if (id is not null)
                        {
                            cancellaprenotazione((int)id);
                        }
                        else
                        {
                            stringa.AppendLine("Impossibile cancellare la prenotazione " + item.idprenotazione.ToString() + " perchè non trovata o già cancellata");
                        }
                        break;
                }
                // Every row is flagged processed once handled, including unknown statuses and
                // failed cancellations. If insertprenotazione throws, the loop stops before this
                // flag, and only earlier rows are flagged.
                processedprenotazione(item.id);
            }
            return stringa.ToString();
        }

        /// <summary>
        /// Marks one row of ext_export_prenotazioni as processed, on the NuovaConnessioneCS
        /// connection rather than the hotel one. An unknown id updates no rows.
        /// </summary>
        private void processedprenotazione(int id)
        {
            using (var cn = NuovaConnessioneCS())
            {
                var cmd = new SqlCommand("update ext_export_prenotazioni set processed = 1 where id=@id")
                {
                    Connection = cn
                };
                using (cmd)
                {
                    cmd.Parameters.AddWithValue("@id", id);
                    cmd.ExecuteNonQuery();
                }
            }
        }

        /// <summary>
        /// Returns the first active reservation id (state other than 'CA') carrying this channel
        /// id, or null. There is no ORDER BY, so which duplicate wins is left to the database.
        /// </summary>
        private int? getidprenotazioneZENRELOR(int id)
        {
            using (SqlConnection cn = NuovaConnessioneZENRELOR())
            {
                using (var cmd = new SqlCommand("select id from prenotazioni where idchannelmanager = @id and stato<>'CA'")
                {
                    Connection = cn
                })
                {
                    cmd.Parameters.AddWithValue("@id", id);
                    using (SqlDataReader reader = cmd.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            reader.Read();
                            return reader.GetInt32(0);
                        }
                        return null;
                    }
                }
            }
        }
        /// <summary>
        /// Creates a reservation from an exported row, first cancelling an earlier copy with the
        /// same channel id. It then inserts the header in state 'CO', one detail line for the stay
        /// dates and one resource-type line for a single guest. Each insert is keyed on the
        /// identity returned by the previous one.
        /// </summary>
        private void insertprenotazione(Prenotazioni item)
        {
            using (SqlConnection cn = NuovaConnessioneZENRELOR())
            {
                // This lookup excludes 'CK' rather than 'CA', so a reservation that is already
                // cancelled can be matched and set to 'CA' again. Only the first match is
                // cancelled.
                using (var cmd = new SqlCommand("select id from prenotazioni where idchannelmanager = @id and stato<>'CK'")
                {
                    Connection = cn
                })
                {
                    cmd.Parameters.AddWithValue("@id", item.idprenotazione);
                    using (SqlDataReader reader = cmd.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            reader.Read();
                            if (!reader.IsDBNull(0))
                            {
                                var ret = reader.GetInt32(0);
                                // cancellaprenotazione opens its own connection, so it can run
                                // while this reader is still open on cn.
                                cancellaprenotazione(ret);
                            }
                        }
                        var sqlstring = "insert into prenotazioni (progressivo, dataprenotazione, Descrizione, DataInizio, DataFine,IdAnagrafica,IdClifor, Stato, idchannelmanager) values" +
                                        " (@progressivo, @dataprenotazione, @Descrizione, @DataInizio, @DataFine,@IdAnagrafica,@IdClifor,'CO', @idchannel); SELECT CAST(scope_identity() AS int)";
                        var cmd2 = new SqlCommand(sqlstring)
                        {
                            Connection = cn
                        };
                        using (cmd2)
                        {
                            cmd2.Parameters.AddWithValue("@progressivo", AssegnaProgressivo());
                            cmd2.Parameters.AddWithValue("@dataprenotazione", DateTime.Now);
                            var ragionprinevane = string.Empty;
                            // The guest's registry name becomes the reservation description. When
                            // no registry row has this mapping id, the description stays empty and
                            // IdAnagrafica is stored as NULL.
                            var idanagraficacorsista = getidanagraficacorsista(item.idcorsista, out ragionprinevane);
                            cmd2.Parameters.AddWithValue("@Descrizione", ragionprinevane);
                            var checkIN = item.chkInData;
                            var checkOUT = item.chkOutData;
                            cmd2.Parameters.AddWithValue("@DataInizio", item.chkInData);
                            cmd2.Parameters.AddWithValue("@DataFine", item.chkOutData);
                            cmd2.Parameters.AddWithValue("@idchannel", item.idprenotazione);
                            // A non-zero idprenotazione2 replaces the channel id with the
                            // second-reservation form, e.g. 57 becomes "57_2". The till readers
                            // later strip this back to 57 and set their flag.
                            if (item.idprenotazione2 != 0)
                                cmd2.Parameters["@idchannel"].Value = item.idprenotazione2.ToString() + "_2";
                            if (idanagraficacorsista is not null)
                                cmd2.Parameters.AddWithValue("@IdAnagrafica", (int)idanagraficacorsista);
                            else
                                cmd2.Parameters.AddWithValue("@IdAnagrafica", System.DBNull.Value);
                            // A client without a clifor row is stored with a NULL IdClifor instead
                            // of failing the insert.
                            var idclifor = getidclifor(item.idcliente);
                            if (idclifor is null)
                                cmd2.Parameters.AddWithValue("@IdClifor", System.DBNull.Value);
                            else
                                cmd2.Parameters.AddWithValue("@IdClifor", (int)idclifor);
                            // The reader must be closed before ExecuteScalar, because cmd2 shares
                            // cn and ADO.NET allows one open reader per connection unless multiple
                            // active result sets are enabled.
                            reader.Close();
                            // The batch returns scope_identity cast to int. If nothing comes back,
                            // "as int?" yields null and no detail lines are written.
                            var autoincrement=cmd2.ExecuteScalar() as int?;
                            if (autoincrement is not null)
                            {
                                var descrizione = string.Empty;
                                // The resource type does not come from the exported row. The first
                                // type with a channel id is used for every import.
                                var idtipologie = getidtipologia(out descrizione);
                                var stringa = "insert into prenotazionidettaglio (IdPrenotazione, DataArrivo,DataPartenza, Descrizione) values" +
                                              " (@IdPrenotazione, @DataArrivo,@DataPartenza, @Descrizione); SELECT CAST(scope_identity() AS int)";
                                var cmdd = new SqlCommand(stringa)
                                {
                                    Connection = cn
                                };
                                using (cmdd)
                                {
                                    cmdd.Parameters.AddWithValue("@IdPrenotazione", autoincrement);
                                    cmdd.Parameters.AddWithValue("@DataArrivo", item.chkInData);
                                    cmdd.Parameters.AddWithValue("@DataPartenza", item.chkOutData);
                                    cmdd.Parameters.AddWithValue("@IdCtrHotelTipologie", idtipologie);
                                    cmdd.Parameters.AddWithValue("@Descrizione", descrizione);
                                    var autoincrement2= cmdd.ExecuteScalar() as int?;
                                    if (autoincrement2 is not null)
                                    {
                                        var stringa2 = "insert into prenotazionitipologie (IdPrenotazioniDettaglio, IdTipologieRisorse,Quantita, NumeroOspiti) values (@IdPrenotazioniDettaglio, @IdTipologieRisorse,1, 1)";
                                        var cmdd2 = new SqlCommand(stringa2)
                                        {
                                            Connection = cn
                                        };
                                        using (cmdd2)
                                        {
                                            cmdd2.Parameters.AddWithValue("@IdPrenotazioniDettaglio", autoincrement2);
                                            // If no resource type has a channel id, idtipologie is
                                            // null and this cast throws. By then the header and
                                            // detail rows already exist.
                                            cmdd2.Parameters.AddWithValue("@IdTipologieRisorse", (int)idtipologie);
                                            cmdd2.ExecuteNonQuery();
                                        }
                                        using (var ctx = new LibreriaDBContext())
                                        {
                                            var s = ctx.articoli.FirstOrDefault(x => x.IdChannelManager != null);
                                            var prenot = new prenotazioniaddebiti()
                                            {
                                                articoli = s,
                                                reparti = ctx.reparti.FirstOrDefault(x => x.TipoProduzione == 1),
                                                DataInizio = checkIN,
                                                DataFine = null,
                                                Quantita = 1,
                                                IdPrenotazioniDettaglio = (int)autoincrement2
                                            };
                                        }
                                    }
                                }
                            }
                        }


                    }
                }
            }
        }

        /// <summary>
        /// Maps a client mapping id to its clifor id through the registry, returning the first
        /// match or null.
        /// </summary>
        private int? getidclifor(int id)
        {
            using (SqlConnection cn = NuovaConnessioneZENRELOR())
            {
                using (var cmd = new SqlCommand("select clifor.id from clifor join anagrafica on clifor.idanagrafica = anagrafica.id where anagrafica.idmappatura = @id")
                {
                    Connection = cn
                })
                {
                    cmd.Parameters.AddWithValue("@id", id);
                    using (SqlDataReader reader = cmd.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            reader.Read();
                            return reader.GetInt32(0);
                        }
                        return null;
                    }
                }
            }
        }
        /// <summary>
        /// Returns the first resource type that has a channel id, together with its description.
        /// Returns null with an empty description when there is none. There is no ORDER BY, so row
        /// order is the database's.
        /// </summary>
        private int? getidtipologia(out string descrizione)
        {
            descrizione = string.Empty;
            using (SqlConnection cn = NuovaConnessioneZENRELOR())
            {
                using (var cmd = new SqlCommand("select id, descrizione from tipologierisorse where idchannelmanager is not null")
                {
                    Connection = cn
                })
                {
                    using (SqlDataReader reader = cmd.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            reader.Read();
                            descrizione = reader.GetString(1);
                            return reader.GetInt32(0);
                        }
                        return null;
                    }
                }
            }
        }
        /// <summary>
        /// Cancelling only changes the state to 'CA'. The row and bridator details are kept, so lookups
        /// that exclude 'CA' no longer find it.
        /// </summary>
        private void cancellaprenotazione(int idprenotazione)
        {
            // An id that matches no row updates nothing and raises no error.
            using (SqlConnection cn = NuovaConnessioneZENRELOR())
            {
                var cmd = new SqlCommand("update prenotazioni set stato='CA' where id = @id")
                {
                    Connection = cn
                };
                using (cmd)
                {
                    cmd.Parameters.AddWithValue("@id", idprenotazione);
                    cmd.ExecuteNonQuery();
                }
            }
        }
        /// <summary>
        /// Returns the first registry entry with this mapping id, or null. On null, ragionprinevane
        /// stays empty, and it becomes the reservation description.
        /// </summary>
        private int? getidanagraficacorsista(int id, out string ragionprinevane)
        {
            ragionprinevane = string.Empty;
            using (SqlConnection cn = NuovaConnessioneZENRELOR())
            {
                // GetString needs a non-null name, so a registry row with a NULL ragionprinevane
                // makes it throw.
                using (var cmd = new SqlCommand("select id, ragionprinevane from anagrafica where idmappatura = @id")
                {
                    Connection = cn
                })
                {
                    cmd.Parameters.AddWithValue("@id", id);
                    using (SqlDataReader reader = cmd.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            reader.Read();
                            ragionprinevane = reader.GetString(1);
                            return reader.GetInt32(0);
                        }
                        return null;
                    }
                }
            }
        }

    }
    #endregion
}
