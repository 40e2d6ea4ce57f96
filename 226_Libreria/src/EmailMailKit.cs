/*
 * Sends one email through MailKit, taking the SMTP account either from the database or from the
 * values the caller puts in DatiEmail. EmailSent first looks up the account by technician, matched
 * through the anagrafica email address, or by account id when no technician id is given, and
 * copies each non-null column over the caller's fields. It then builds the message in the shared
 * static myMailMessage with To, Cc, Bcc, an optional read receipt, a plain or HTML body with at
 * most one embedded image, and at most one file attachment. It connects with SSL, STARTTLS or no
 * encryption according to the flags, authenticates and sends, and reports the outcome as a text
 * string rather than by throwing.
 */
using System;
using System.Linq;
using MimeKit;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System.Data.Common;
using System.Data;
using MailKit.Security;
using Libreria.Model;
using MailKit.Net.Smtp;
using MimeKit.Utils;

#nullable disable
namespace Libreria
{    
    public static class EmailMailKit
    {
        /// <summary>
        /// Shared by every caller: each EmailSent call replaces it with the message it builds, so
        /// after a call it holds the last message, whether or not sending succeeded.
        /// </summary>
        public static MimeMessage myMailMessage;

        /// <summary>
        /// Input and working data for EmailSent. The account fields (sender, server, port,
        /// credentials, flags) may be filled by the caller, and a database lookup in EmailSent
        /// overwrites those whose columns are not null.
        /// </summary>
        public class DatiEmail
        {
            public int IdTecnico { get; set; }
            public int IdAccount { get; set; }
            public string emailmittente { get; set; }
            public string nomemittente { get; set; }
            /// <summary>
            /// Each element may hold several addresses separated by ';'.
            /// </summary>
            public string[] listadestinatari { get; set; }
            public string oggetto { get; set; }
            public string corpomessaggio { get; set; }
            public string fileattach { get; set; }
            public string ServerSMTP { get; set; }
            public int PortaSMTP { get; set; }
            public string Username { get; set; }
            public string Password { get; set; }
            /// <summary>
            /// Cc and Bcc each take one address, which is also used as its display name.
            /// </summary>
            public string Cc { get; set; }
            public string Bcc { get; set; }
            public bool? swConfermaRicezione { get; set; }
            public bool? swCCStesso { get; set; }
            public bool? swSSL { get; set; }
            public bool? swTSL { get; set; }
            public bool? swHtml { get; set; }
            public bool? swLinkedResources { get; set; }
            /// <summary>
            /// Bytes of the single image embedded when swHtml and swLinkedResources are both true.
            /// </summary>
            public byte[] LinkedResourcesListaByte { get; set; }
        }
           
        /// <summary>
        /// Returns "Manca indirizzo Email mittente" when no sender address is known, "Email
        /// inviata" on success, or "Exception occurred:" plus the message when building,
        /// connecting, authenticating or sending fails. The database reads happen before the try
        /// block, so their errors reach the caller.
        /// </summary>
        public static string EmailSent(DatiEmail datiemail)
        {
            string esito;
            //con idtecnico leggo account nel db
            if (datiemail.IdTecnico != 0)
            {
                using (LibreriaDBContext DbContext = new LibreriaDBContext())
                {
                    string strSQL;
                    // The technician's account is the one whose IndirizzoEmail equals the address
                    // on the technician's anagrafica record; if several rows match, only the first
                    // one read is used.
                    strSQL = "select account.* from account  ";
                    strSQL = strSQL + "inner join anagrafica on anagrafica.IndirizzoEmail = account.IndirizzoEmail ";
                    strSQL = strSQL + "inner join tecnici on tecnici.IdAnagrafica = anagrafica.Id ";
                    strSQL = strSQL + "where tecnici.Id = @idtecnico ";

                    using (DbCommand cmd = DbContext.Database.GetDbConnection().CreateCommand())
                    {
                        cmd.CommandText = strSQL;
                        cmd.Parameters.Add(Varie.ImpostaParametro("@idtecnico", datiemail.IdTecnico, DbType.Int32));
                        DbContext.Database.OpenConnection();
                        using (var result = cmd.ExecuteReader())
                        {
                            // When no row matches, every DatiEmail field stays as the caller set
                            // it. Otherwise columns that are NULL leave the caller's value
                            // untouched, so DatiEmail values act as defaults.
                            if (result.HasRows)
                            {
                                result.Read();
                                if (result["IndirizzoEmail"] != System.DBNull.Value)
                                {
                                    datiemail.emailmittente = (string)result["IndirizzoEmail"];
                                }
                                if (result["ServerSMTP"] != System.DBNull.Value)
                                {
                                    datiemail.ServerSMTP = (string)result["ServerSMTP"];
                                }
                                if (result["PortaSMTP"] != System.DBNull.Value)
                                {
                                    // The port column is unboxed as a 16-bit integer, so the
                                    // provider must return it as a short.
                                    datiemail.PortaSMTP = (short)result["PortaSMTP"];
                                }
                                if (result["Username"] != System.DBNull.Value)
                                {
                                    datiemail.Username = (string)result["Username"];
                                }
                                if (result["Password"] != System.DBNull.Value)
                                {
                                    datiemail.Password = (string)result["Password"];
                                }
                                if (result["Descrizione"] != System.DBNull.Value)
                                {
                                    // Descrizione becomes the sender's display name.
                                    datiemail.nomemittente = (string)result["Descrizione"];
                                }
                                if (result["swConfermaRicezione"] != System.DBNull.Value)
                                {
                                    datiemail.swConfermaRicezione = (bool?)result["swConfermaRicezione"];
                                }
                                if (result["swCCStesso"] != System.DBNull.Value)
                                {
                                    datiemail.swCCStesso = (bool?)result["swCCStesso"];
                                }
                                if (result["swSSL"] != System.DBNull.Value)
                                {
                                    datiemail.swSSL = (bool?)result["swSSL"];
                                }
                                if (result["swTSL"] != System.DBNull.Value)
                                {
                                    datiemail.swTSL = (bool?)result["swTSL"];
                                }
                            }
                        }
                    }
                }
            }
            //con IdAccount leggo account nel db
            if (datiemail.IdTecnico == 0 && datiemail.IdAccount != 0)
            {
                // Reached only when IdTecnico is 0, so a non-zero technician id takes precedence
                // even when its lookup found nothing. The same column-by-column copying as above
                // follows.
                using (LibreriaDBContext DbContext = new LibreriaDBContext())
                {
                    string strSQL;
                    strSQL = "select * from account ";
                    strSQL = strSQL + "where Id = @idaccount ";
                    using (DbCommand cmd = DbContext.Database.GetDbConnection().CreateCommand())
                    {
                        cmd.CommandText = strSQL;
                        cmd.Parameters.Add(Varie.ImpostaParametro("@idaccount", datiemail.IdAccount, DbType.Int32));
                        DbContext.Database.OpenConnection();
                        using (var result = cmd.ExecuteReader())
                        {
                            if (result.HasRows)
                            {
                                result.Read();
                                if (result["IndirizzoEmail"] != System.DBNull.Value)
                                {
                                    datiemail.emailmittente = (string)result["IndirizzoEmail"];
                                }
                                if (result["ServerSMTP"] != System.DBNull.Value)
                                {
                                    datiemail.ServerSMTP = (string)result["ServerSMTP"];
                                }
                                if (result["PortaSMTP"] != System.DBNull.Value)
                                {
                                    datiemail.PortaSMTP = (short)result["PortaSMTP"];
                                }
                                if (result["Username"] != System.DBNull.Value)
                                {
                                    datiemail.Username = (string)result["Username"];
                                }
                                if (result["Password"] != System.DBNull.Value)
                                {
                                    datiemail.Password = (string)result["Password"];
                                }
                                if (result["Descrizione"] != System.DBNull.Value)
                                {
                                    datiemail.nomemittente = (string)result["Descrizione"];
                                }
                                if (result["swConfermaRicezione"] != System.DBNull.Value)
                                {
                                    datiemail.swConfermaRicezione = (bool?)result["swConfermaRicezione"];
                                }
                                if (result["swCCStesso"] != System.DBNull.Value)
                                {
                                    datiemail.swCCStesso = (bool?)result["swCCStesso"];
                                }
                                if (result["swSSL"] != System.DBNull.Value)
                                {
                                    datiemail.swSSL = (bool?)result["swSSL"];
                                }
                                if (result["swTSL"] != System.DBNull.Value)
                                {
                                    datiemail.swTSL = (bool?)result["swTSL"];
                                }
                            }
                        }
                    }
                }
            }

            // Every path below replaces this single space, so callers always receive one of the
            // three result messages.
            esito = " ";
            // The sender is the only field checked before building; a missing server or missing
            // credentials surface later as an exception message.
            if (string.IsNullOrEmpty(datiemail.emailmittente))
            {
                esito = "Manca indirizzo Email mittente";
                return esito;
            }

            // create an email message
            try
            {
                myMailMessage = new MimeMessage();
                myMailMessage.From.Add(new MailboxAddress(datiemail.nomemittente, datiemail.emailmittente));

                if (!string.IsNullOrEmpty(datiemail.Cc))
                    myMailMessage.Cc.Add(new MailboxAddress(datiemail.Cc, datiemail.Cc));

                // swCCStesso adds the sender to Cc alongside any Cc address set above.
                if (datiemail.swCCStesso == true)
                    myMailMessage.Cc.Add(new MailboxAddress(datiemail.nomemittente, datiemail.emailmittente));

                if (!string.IsNullOrEmpty(datiemail.Bcc))
                    myMailMessage.Bcc.Add(new MailboxAddress(datiemail.Bcc, datiemail.Bcc));

                for (int numdest = 0; numdest < datiemail.listadestinatari.Length; numdest++)
                {
                    string[] destinatari = datiemail.listadestinatari[numdest].Split(";");
                    for (int numindirizzi = 0; numindirizzi < destinatari.Count(); numindirizzi++)
                    {
                        myMailMessage.To.Add(new MailboxAddress(destinatari[numindirizzi].Trim(), destinatari[numindirizzi].Trim()));
                    }
                }
                // The read-receipt header asks for the receipt at the sender's address.
                if (datiemail.swConfermaRicezione == true)
                    myMailMessage.Headers[HeaderId.DispositionNotificationTo] = datiemail.emailmittente;

                myMailMessage.Subject = datiemail.oggetto;
                var builder = new BodyBuilder();
                // swHtml chooses between HtmlBody and TextBody; swLinkedResources is only looked
                // at for HTML.
                if (datiemail.swHtml == true)
                {
                    if (datiemail.swLinkedResources == true)
                    {
                        // Only one image is embedded, always as JPEG, and bridator tag is added to the
                        // end of the HTML body. The ContentId is generated so each send is unique.
                        var linked = (MimePart)builder.LinkedResources.Add("nomefile", datiemail.LinkedResourcesListaByte, new ContentType("image", "jpeg"));
                        linked.ContentTransferEncoding = ContentEncoding.Base64;
                        linked.ContentId = MimeUtils.GenerateMessageId();

                        // The img tag is appended before HtmlBody is assigned, so the body sent
                        // out carries the reference to the linked image.
                        datiemail.corpomessaggio += string.Format("<img src=\"cid:{0}\"></center>", linked.ContentId);
                    }
                    builder.HtmlBody = datiemail.corpomessaggio;
                }
                else
                    builder.TextBody = datiemail.corpomessaggio;

                if (!string.IsNullOrEmpty(datiemail.fileattach))
                {
                    // A relative name is resolved against the application folder, and an absolute
                    // path passes through Path.Combine unchanged. Example: "doc\a.pdf" becomes the
                    // base directory plus doc\a.pdf, while "C:\x\a.pdf" stays as it is.
                    var pathfileallegato = System.IO.Path.Combine(AppContext.BaseDirectory, datiemail.fileattach);
                    builder.Attachments.Add(pathfileallegato.ToString());
                }

                // ToMessageBody builds the final MIME structure from the body, the linked image
                // and the attachment, so it must come after every builder change above.
                myMailMessage.Body = builder.ToMessageBody();

                // This is MailKit's SmtpClient, from the MailKit.Net.Smtp namespace.
                var client = new SmtpClient();

                // swSSL takes precedence over swTSL: TLS from the first byte, else STARTTLS, else
                // no encryption. Unlike Email.cs, PortaSMTP is used exactly as given.
                if (datiemail.swSSL == true)
                    client.Connect(datiemail.ServerSMTP, datiemail.PortaSMTP, SecureSocketOptions.SslOnConnect);
                else if (datiemail.swTSL == true)
                    client.Connect(datiemail.ServerSMTP, datiemail.PortaSMTP, SecureSocketOptions.StartTls);
                else
                    client.Connect(datiemail.ServerSMTP, datiemail.PortaSMTP, SecureSocketOptions.None);

                // Authentication is always attempted with the stored username and password.
                client.Authenticate(datiemail.Username, datiemail.Password);

                client.Send(myMailMessage);
                // Passing true sends QUIT to the server before closing the connection.
                client.Disconnect(true);
                esito = "Email inviata";

            }
            catch (System.Net.Mail.SmtpException ex)
            {
                // Both catch blocks build the same text, so callers cannot tell the exception type
                // from the returned string.
                esito = "Exception occurred:" + ex.Message;
            }
            catch (System.Exception ex)
            {
                esito = "Exception occurred:" + ex.Message;
            }
            return esito;


        }
    }
}
