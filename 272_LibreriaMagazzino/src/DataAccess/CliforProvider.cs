/*
 * Reads customer data for the warehouse library: one method lets the user pick a registry entry in
 * a search dialog and maps it to a delivery destination, and the other reads a customer's VAT
 * exemption fields with a raw parameterised query. Each method opens its own LibreriaDBContext per
 * call and returns a new, possibly empty, object rather than null, so callers never receive null.
 */
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Data;
using System.Linq;
using Varie = Libreria.Varie;

namespace LibreriaMagazzino.DataAccess
{
    public static class CliforProvider
    {
        //*************************************************************
        /// <summary>
        /// Ricerco destinazione A/C
        /// </summary>
        public static Destinazione RicercaDestinazione()
        {
            // Returned with default ids when the dialog gives null or an entry with Id 0, or when
            // the selected entry has no row in clifordestinazioni.
            var destinazione = new Destinazione();


            WPFRicercaDestinazione wpfricercadestinazione = new WPFRicercaDestinazione();
            Anagrafica anag = wpfricercadestinazione.ShowDialog();
            // A null result or Id 0 means nothing was selected, and no database access happens
            // then.
            if (anag != null && anag.Id != 0)
            {
                using (LibreriaDBContext context = new LibreriaDBContext())
                {
                    // Only the first destination row linked to the selected registry entry is
                    // used; any further matches are ignored.
                    var clideConO = context.clifordestinazioni.FirstOrDefault(x => x.IdAnagrafica == anag.Id);
                    if (clideConO != null)
                    {
                        // The destination id is the registry entry's own id, and IdClifor is the
                        // customer the destination belongs to.
                        destinazione.IdDestinazione = clideConO.IdAnagrafica;
                        destinazione.IdClifor = clideConO.IdClifor;
                    }
                }
            }

            return destinazione;
        }

        //*************************************************************
        /// <summary>
        /// Leggo l'intento dal cliente
        /// </summary>
        public static CliforIntento LeggiCliforIntento(int idclifor)
        {
            // An empty object is returned when the customer does not exist; callers can check Id,
            // which then keeps bridator default.
            var intento = new CliforIntento();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // The query reads only the exemption columns through the context's connection, and
                // the id is passed as a typed Int32 parameter rather than concatenated into the
                // text.
                string sql = "select id,EsenzioneIva,InizioEsenzioneIva,FineEsenzioneIva,NumeroEsenzioneIva,ProtocolloEsenzioneIva,DataEsenzioneIva from clifor where Id=@idclifor ";
                using (var cmd = context.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idclifor", idclifor, DbType.Int32));
                    // The connection is opened explicitly because the command comes from
                    // GetDbConnection and needs an open connection to execute the reader.
                    context.Database.OpenConnection();
                    using (var reader = cmd.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            // Id is the key of clifor, so at most one row is expected and only the
                            // first is read.
                            reader.Read();
                            intento.Id = (int)reader["id"];
                            // Each exemption field keeps bridator default when the column is null, so a
                            // partially filled exemption is returned as is.
                            if (reader["EsenzioneIva"] != DBNull.Value)
                                intento.EsenzioneIva = (string)reader["EsenzioneIva"];
                            if (reader["InizioEsenzioneIva"] != DBNull.Value)
                                intento.InizioEsenzioneIva = (DateTime?)reader["InizioEsenzioneIva"];
                            if (reader["FineEsenzioneIva"] != DBNull.Value)
                                intento.FineEsenzioneIva = (DateTime?)reader["FineEsenzioneIva"];
                            if (reader["NumeroEsenzioneIva"] != DBNull.Value)
                                intento.NumeroEsenzioneIva = (string)reader["NumeroEsenzioneIva"];
                            if (reader["DataEsenzioneIva"] != DBNull.Value)
                                intento.DataEsenzioneIva = (DateTime?)reader["DataEsenzioneIva"];
                            if (reader["ProtocolloEsenzioneIva"] != DBNull.Value)
                                intento.ProtocolloEsenzioneIva = (string)reader["ProtocolloEsenzioneIva"];
                        }
                    }
                }
            }

            return intento;
        }
    }
}
