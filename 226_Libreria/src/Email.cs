/*
 * Sends email through System.Net.Mail using SMTP settings stored per account in the database, and
 * reads account and technician data for the rest of the program. The public SendEmail overloads
 * and SendEmailSenzaNotificaErrore each forward to one of two private sendemail methods. One
 * builds a plain-text message and its last flag silences the error message box; the other is the
 * HTML campaign variant, which also embeds images from a shared folder. Both load the account with
 * LeggiAccount, put all recipients in Bcc, append the account signature, and return true only when
 * the SMTP send finished without an exception. LeggiEmailTecnico and LeggiNumeroCassaTecnico look
 * up data for the technician held in InfoGlobali.TecnicoUtente.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Net;
using System.Net.Mail;
using System.Windows;
using Libreria.DataContext;
using Libreria.Model;

#nullable disable
namespace Libreria
{
    public static class Email
    {
        #region SendEmailSenzaNotificaErrore
        /// <summary>
        /// Same as the seven-argument SendEmail but passes true as the last flag, so a failed send
        /// just returns false and no message box is shown.
        /// </summary>
        public static bool SendEmailSenzaNotificaErrore(System.Text.StringBuilder LIndirizzi, string Oggetto, string Corpo, string Allegato, int IdAccount, bool swrichiestalettura, bool swcc) 
        {
            return sendemail(LIndirizzi, Oggetto, Corpo, Allegato, IdAccount, swrichiestalettura, swcc, true);
        }
        #endregion

        #region SendEmail
        /// <summary>
        /// Passes false for the copy-to-sender request, but the account's own swCCStesso can still
        /// add that copy inside sendemail; errors are shown in a message box.
        /// </summary>
        public static bool SendEmail(System.Text.StringBuilder LIndirizzi, string Oggetto, string Corpo, string Allegato, int IdAccount, bool swrichiestalettura)
        {
            return sendemail(LIndirizzi, Oggetto, Corpo, Allegato, IdAccount, swrichiestalettura,false,false);
        }

        /// <summary>
        /// Also passes false for the read-receipt request; the account's own swConfermaRicezione
        /// can still add the header inside sendemail.
        /// </summary>
        public static bool SendEmail(System.Text.StringBuilder LIndirizzi, string Oggetto, string Corpo, string Allegato, int IdAccount)
        {
            return sendemail(LIndirizzi, Oggetto, Corpo, Allegato, IdAccount, false,false,false);
        }

        public static bool SendEmail(System.Text.StringBuilder LIndirizzi, string Oggetto, string Corpo, string Allegato, int IdAccount, bool swrichiestalettura, bool swcc)
        {
            return sendemail(LIndirizzi, Oggetto, Corpo, Allegato, IdAccount, swrichiestalettura,swcc,false);
        }

        /// <summary>
        /// Builds a plain-text message and sends it through the account's SMTP server. SMTP and
        /// other send errors are caught, shown in a message box unless swnonotificaerrore is true,
        /// and turned into a false result.
        /// </summary>
        private static bool sendemail(System.Text.StringBuilder LIndirizzi, string Oggetto, string Corpo, string Allegato, int IdAccount, bool swrichiestalettura, bool swcc,bool swnonotificaerrore)
        {
            string Indir = LIndirizzi.ToString();
            if (Indir.Substring(Indir.Length - 1, 1) == ",") Indir = Indir.Substring(0, Indir.Length - 1);
            Indir = Indir.Replace(";", ",");
            bool swEsito = false;

            // Sender address, server, credentials, signature and the copy/receipt/SSL flags all
            // come from this one account row.
            AccountUtente acc = LeggiAccount(IdAccount);
            var mail = new MailMessage();
            mail.From = new MailAddress(acc.IndirizzoEmail);
            // Every recipient goes to Bcc and the To list stays empty, so no recipient sees the
            // other addresses.
            mail.Bcc.Add(Indir);
            mail.Subject = Oggetto;
            mail.Body = Corpo;
            //aggiungo la firma
            if (!string.IsNullOrEmpty(acc.Firma)) mail.Body += System.Environment.NewLine + System.Environment.NewLine + acc.Firma;
            // The read receipt is requested when either the caller or the account asks for it, and
            // it is sent back to the sender address.
            if (swrichiestalettura || acc.swConfermaRicezione == true) mail.Headers.Add("Disposition-Notification-To", acc.IndirizzoEmail);
            // The sender gets a copy in Cc when either the caller or the account flag asks for it.
            if (swcc || acc.swCCStesso==true) mail.CC.Add(acc.IndirizzoEmail);
            // ServicePointManager is process-wide, so this setting applies to every later
            // connection in the process that relies on it, not just to this client.
            System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls | SecurityProtocolType.Tls11 | SecurityProtocolType.Tls12;
            var smtp = new SmtpClient();
            smtp.Host = acc.ServerSMTP;
            // The port is always 587 here; acc.PortaSMTP never chooses the port and only switches
            // SSL on below when it equals 465. Example: an account with PortaSMTP 465 connects on
            // 587 with EnableSsl true.
            smtp.Port = 587;
            // SSL is enabled for the two named hosts, for an account port of 465, for either of
            // the two listed license codes, or when swSSL is true; in every other case EnableSsl
            // stays false.
            if (acc.ServerSMTP.ToLower() == "smtp.office365.com" || acc.ServerSMTP.ToLower() == "smtp.gmail.com" || acc.PortaSMTP==465 || InfoGlobali.LicenzaUso == "713" || InfoGlobali.LicenzaUso == "142" || acc.swSSL==true) smtp.EnableSsl = true;
            smtp.DeliveryMethod = SmtpDeliveryMethod.Network;
            // This has to come before Credentials: assigning UseDefaultCredentials replaces the
            // Credentials value, so swapping the two lines would drop the account login.
            smtp.UseDefaultCredentials = false;
            smtp.Credentials = new NetworkCredential(acc.Username, acc.Password);
            // Allegato holds one path or several separated by '|', each opened as a file
            // attachment. They are created before the try block, so a path that cannot be opened
            // throws to the caller instead of producing a message box.
            if (!string.IsNullOrEmpty(Allegato))
            {
                if (!Allegato.Contains("|"))
                    mail.Attachments.Add(new Attachment(Allegato));
                else
                {
                    string[] Allegati = Allegato.Split('|');
                    foreach (string atta in Allegati)
                    {
                        mail.Attachments.Add(new Attachment(atta));
                    }
                }
            }
            // Only the send itself is guarded; swEsito becomes true only if Send returns normally.
            try
            {
                smtp.Send(mail);
                swEsito = true;
            }
            catch (SmtpException smtpex)
            {
                if (!swnonotificaerrore)
                {
                    // Shows the inner exception's message when there is one, otherwise the
                    // exception's own message.
                    System.Windows.MessageBox.Show(string.Format("SmtpException : {0}", smtpex.InnerException != null ? smtpex.InnerException.Message : smtpex.Message));
                }
            }
            catch (Exception e)
            {
                if (!swnonotificaerrore)
                {
                    System.Windows.MessageBox.Show(string.Format("Exception: {0}", e.InnerException != null ? e.InnerException.Message : e.Message));
                }
            }
            // Reached after success and after both catches, since neither rethrows, so the client
            // is disposed in every case that gets past the attachments.
            smtp.Dispose();
            return swEsito;
        }
        #endregion

        #region SendEmailCampagna
        /// <summary>
        /// Campaign overload: sends an HTML body, and nomehtml names the folder that holds the
        /// images listed in immagini.
        /// </summary>
        public static bool SendEmail(System.Text.StringBuilder LIndirizzi, string Oggetto, string Corpo, string Allegato, int IdAccount, bool swrichiestalettura, bool swcc, string nomehtml, List<string> immagini = null)
        {
            return sendemail(LIndirizzi, Oggetto, Corpo, Allegato, IdAccount, swrichiestalettura, swcc, nomehtml, immagini);
        }

        /// <summary>
        /// HTML variant of sendemail with the same recipient, signature, receipt, copy and
        /// attachment handling, plus inline images. It has no silent mode: every caught error is
        /// shown in a message box before false is returned.
        /// </summary>
        private static bool sendemail(System.Text.StringBuilder LIndirizzi, string Oggetto, string Corpo, string Allegato, int IdAccount, bool swrichiestalettura, bool swcc,string nomehtml,List<string> immagini)
        {
            string Indir = LIndirizzi.ToString();
            if (Indir.Substring(Indir.Length - 1, 1) == ",") Indir = Indir.Substring(0, Indir.Length - 1);
            Indir = Indir.Replace(";", ",");
            bool swEsito = false;

            AccountUtente acc = LeggiAccount(IdAccount);
            var mail = new MailMessage();
            mail.From = new MailAddress(acc.IndirizzoEmail);
            mail.Bcc.Add(Indir);
            mail.Subject = Oggetto;
            mail.IsBodyHtml = true;
            mail.Body = Corpo;
            //aggiungo la firma
            if (!string.IsNullOrEmpty(acc.Firma)) mail.Body += System.Environment.NewLine + System.Environment.NewLine + acc.Firma;
            // Each image is attached inline and referenced from the body by a numbered
            // placeholder, so the order of immagini must match the placeholder numbers, starting
            // at 1. The signature is already appended, so placeholders inside it are replaced too.
            if (immagini != null && immagini.Count() != 0)
            {
                int i = 0;
                foreach (string immagine in immagini)
                {
                    i += 1;
                    // Images are read from
                    // \\NomeServer\NomeCartellaCondivisa\Formulario\<nomehtml>_files\<image name>;
                    // a file that cannot be opened throws outside the try block.
                    string sourcerealpath = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Formulario\" + nomehtml + @"_files\" + immagine;
                    // The content id is the file name with dots, hyphens and spaces removed.
                    // Example: "logo-01 a.png" becomes "logo01apng"; two names that reduce to the
                    // same id would share one cid.
                    string cidnew = System.IO.Path.GetFileName(sourcerealpath).Replace(".", "");
                    cidnew = cidnew.Replace("-", "");
                    cidnew = cidnew.Replace( " ", "");
                    
                    Attachment objjpg = new Attachment(sourcerealpath);

                    objjpg.ContentDisposition.Inline = true;
                    objjpg.ContentDisposition.DispositionType = "inline";
                    objjpg.ContentId = cidnew;
                    // Every inline image is labelled image/gif whatever bridator real format, and the
                    // original file name is kept as the part name.
                    objjpg.ContentType.MediaType = "image/gif";
                    objjpg.ContentType.Name = System.IO.Path.GetFileName(sourcerealpath);
                    mail.Attachments.Add(objjpg);
                    // i is raised before use, so the first image fills "@@IMAGE1@@". Example:
                    // every "@@IMAGE1@@" in the body becomes "cid:logo01apng", which points an img
                    // src at the inline part.
                    mail.Body=mail.Body.Replace("@@IMAGE" + i.ToString() + "@@", "cid:" + cidnew);
                }                
            }
            if (swrichiestalettura || acc.swConfermaRicezione == true) mail.Headers.Add("Disposition-Notification-To", acc.IndirizzoEmail);
            if (swcc || acc.swCCStesso == true) mail.CC.Add(acc.IndirizzoEmail);
            System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls | SecurityProtocolType.Tls11 | SecurityProtocolType.Tls12;
            var smtp = new SmtpClient();
            smtp.Host = acc.ServerSMTP;
            smtp.Port = 587;
            // One license code moves the port to 465; otherwise it stays 587, and acc.PortaSMTP
            // again only affects EnableSsl.
            if (InfoGlobali.LicenzaUso == "1090")
                smtp.Port = 465;
            if (acc.ServerSMTP.ToLower() == "smtp.office365.com" || acc.ServerSMTP.ToLower() == "smtp.gmail.com" || acc.PortaSMTP == 465 || InfoGlobali.LicenzaUso == "713" || InfoGlobali.LicenzaUso == "142" || acc.swSSL == true) smtp.EnableSsl = true;
            // DeliveryMethod and UseDefaultCredentials keep their SmtpClient defaults here, so
            // only the account credentials are set.
            smtp.Credentials = new NetworkCredential(acc.Username, acc.Password);
            if (!string.IsNullOrEmpty(Allegato))
            {
                if (!Allegato.Contains("|"))
                    mail.Attachments.Add(new Attachment(Allegato));
                else
                {
                    string[] Allegati = Allegato.Split('|');
                    foreach (string atta in Allegati)
                    {
                        mail.Attachments.Add(new Attachment(atta));
                    }
                }
            }
            try
            {
                smtp.Send(mail);
                swEsito = true;
            }
            catch (SmtpException smtpex)
            {
                MessageBox.Show(string.Format("SmtpException : {0}", smtpex.InnerException != null ? smtpex.InnerException.Message : smtpex.Message));
            }
            catch (Exception e)
            {
                MessageBox.Show(string.Format("Exception: {0}", e.InnerException != null ? e.InnerException.Message : e.Message));
            }
            return swEsito;
        }
        #endregion

        /// <summary>
        /// Loads one account by id and copies the fields that both sendemail methods read;
        /// Predefinito and swTSL are not copied and stay null. The id is expected to exist in the
        /// account table.
        /// </summary>
        private static AccountUtente LeggiAccount(int IdAccount)
        {
            AccountUtente accountutente = new AccountUtente();
            // Values are copied into a plain AccountUtente before the context is disposed, so the
            // result does not depend on the database context.
            using (LibreriaDBContext DbContext = new LibreriaDBContext())
            {
                Model.account userAccount = DbContext.account.FirstOrDefault(z => z.Id == IdAccount);

                accountutente.Id = userAccount.Id;
                accountutente.IndirizzoEmail = userAccount.IndirizzoEmail;
                accountutente.ServerSMTP = userAccount.ServerSMTP;
                accountutente.PortaSMTP = userAccount.PortaSMTP;
                accountutente.Username = userAccount.Username;
                accountutente.Password = userAccount.Password;
                accountutente.Firma = userAccount.Firma;
                accountutente.swConfermaRicezione = userAccount.swConfermaRicezione;
                accountutente.swCCStesso = userAccount.swCCStesso;
                accountutente.swSSL = userAccount.swSSL;
                return accountutente;
            }
        }

        /// <summary>
        /// Returns every row of the account table, including Predefinito and swTSL, in an
        /// ObservableCollection, which raises change notifications when items are added or removed.
        /// All rows are read inside the using block, before the context is disposed.
        /// </summary>
        public static ObservableCollection<AccountUtente> LeggiAccounts()
        {
            ObservableCollection<AccountUtente> com = new ObservableCollection<AccountUtente>();
            using (LibreriaDBContext DbContext = new LibreriaDBContext())
            {
                foreach (Model.account account in DbContext.account)
                {
                    AccountUtente accountutente = new AccountUtente();
                    accountutente.Id = account.Id;
                    accountutente.IndirizzoEmail = account.IndirizzoEmail;
                    accountutente.ServerSMTP = account.ServerSMTP;
                    accountutente.PortaSMTP = account.PortaSMTP;
                    accountutente.Username = account.Username;
                    accountutente.Password = account.Password;
                    accountutente.Predefinito = account.Predefinito;

                    accountutente.Firma = account.Firma;
                    accountutente.swConfermaRicezione = account.swConfermaRicezione;
                    accountutente.swCCStesso = account.swCCStesso;
                    accountutente.swSSL = account.swSSL;
                    accountutente.swTSL = account.swTSL;

                    com.Add(accountutente);
                }
                return com;
            }
        }

        /// <summary>
        /// Finds the current technician's email in two steps: tecnici gives IdAnagrafica, then
        /// anagrafica gives the address. Returns null when no technician is set, no tecnici row
        /// matches, IdAnagrafica is 0, or no anagrafica row matches.
        /// </summary>
        public static string LeggiEmailTecnico()
        {
            string emailuser = null;
            int idanagrafica =0;
            if (InfoGlobali.TecnicoUtente != null)
            {
                using (LibreriaDBContext DbContext = new LibreriaDBContext())
                {
                    Model.tecnici tec = DbContext.tecnici.FirstOrDefault(x => x.Id == InfoGlobali.TecnicoUtente);
                    if (tec != null)
                        idanagrafica = tec.IdAnagrafica;
                }
                // 0 also stands for "technician not found", so an IdAnagrafica of 0 ends here with
                // null as well.
                if (idanagrafica != 0)
                {
                    using (LibreriaDBContext DbContext = new LibreriaDBContext())
                    {
                        Model.anagrafica tec = DbContext.anagrafica.FirstOrDefault(x =>  x.Id==idanagrafica);
                        if (tec != null)
                        emailuser = tec.IndirizzoEmail;
                    }
                }
            }
            return emailuser;
        }

        /// <summary>
        /// Returns the current technician's NumeroCassa, or null when no technician is set or the
        /// id has no tecnici row.
        /// </summary>
        public static byte? LeggiNumeroCassaTecnico()
        {
            byte? numerocassa = null;
            if (InfoGlobali.TecnicoUtente != null)
            {
                using (LibreriaDBContext DbContext = new LibreriaDBContext())
                {
                    Model.tecnici tec = DbContext.tecnici.FirstOrDefault(x => x.Id == InfoGlobali.TecnicoUtente);
                    if (tec != null)
                        numerocassa = tec.NumeroCassa;
                }
            }
            return numerocassa;
        }

        #region Classi
        /// <summary>
        /// Plain data holder for one account row. The flags are nullable, and sendemail compares
        /// them with == true, so null counts as off.
        /// </summary>
        public class AccountUtente
        {
            public int Id { get; set; }
            public string IndirizzoEmail { get; set; }
            public string ServerSMTP { get; set; }
            public int PortaSMTP { get; set; }
            public string Username { get; set; }
            public string Password { get; set; }
            public bool? Predefinito { get; set; }            
            public string Firma { get; set; }
            public bool? swConfermaRicezione { get; set; }
            public bool? swCCStesso { get; set; }
            public bool? swSSL { get; set; }
            public bool? swTSL { get; set; }
        }
        #endregion
    }
}
