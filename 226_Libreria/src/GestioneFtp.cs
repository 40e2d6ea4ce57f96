/*
 * Moves files between this machine, a configured FTP server, an HTTP address and a shared network
 * folder, with addresses, credentials and share names read from InfoGlobali. Uploads and downloads
 * copy data in 2048-byte chunks or through WebClient, and report progress by assigning
 * Percentuale, whose setter raises a property-change notification and the CambioPercentuale event
 * so a caller can follow the transfer. Most public operations catch their own errors and return
 * false or null instead of throwing, several after showing the message in a message box. Directory
 * listings are parsed from fixed character columns of the FTP detail listing, while GetFileListWS
 * asks a web service for the names instead.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.IO;
using System.Net;
using System.Windows;
using LibreriaWS;
using System.Threading;

namespace Libreria
{
    /// <summary>
    /// One progress value lives on each instance and every transfer method writes it, so a listener
    /// on an instance sees the progress of whichever transfer last assigned it.
    /// </summary>
    public class GestioneFtp :  ZENRELORModel
    {
        public event EventHandler CambioPercentuale;
        /// <summary>
        /// Backing value for Percentuale; this class writes progress only through the public setter
        /// so that both notifications fire.
        /// </summary>
        private int percentuale { get; set; }

        /// <summary>
        /// The setter notifies on every assignment, even when the value is unchanged, so during a
        /// transfer a listener gets one call per chunk read.
        /// </summary>
        public int Percentuale
        {
            get { return percentuale; }
            set
            {
                percentuale = value;
                OnPropertyChanged("Percentuale");
                CambioPercentuale?.Invoke(this, new EventArgs());
            }
        }

        /// <summary>
        /// Count of bytes uploaded, reset at the start of each InvioFtp call; because it is an
        /// instance field, two uploads on the same instance would share it.
        /// </summary>
        private int byteInviati=0;

        /// <summary>
        /// The remote name is FileInfo.Name, the local name without its folder, so C:\dati\a.zip is
        /// stored as a.zip.
        /// </summary>
        public bool InvioFtp(string cartellaftp, string filename)
        {
            FileInfo fileinfo = new FileInfo(filename);

            return InvioFtp(cartellaftp,filename,fileinfo.Name);
        }

        public bool InvioFtp(string cartellaftp , string filename, string destfilename)
        {
            FileInfo fileinfo = new FileInfo(filename);

            // The URL is address/folder/name; with an empty folder the folder segment and its
            // slash are left out.
            string url = InfoGlobali.IndirizzoFtp + "/";

            if (!string.IsNullOrEmpty(cartellaftp))
                url += cartellaftp + "/";
            url += destfilename;

            FtpWebRequest ftpRequest = (FtpWebRequest)WebRequest.Create(new Uri(url));

           

            ftpRequest.Credentials = new NetworkCredential(InfoGlobali.UserFtp, InfoGlobali.PasswordFtp);

            ftpRequest.KeepAlive = false;

            ftpRequest.UsePassive = true;

            // FtpDirectoryExists creates the folder when the server answers 550, so this returns
            // false only when the folder can be neither listed nor created; in that case nothing
            // is uploaded and no message is shown.
            if (!string.IsNullOrEmpty(cartellaftp) && !FtpDirectoryExists(cartellaftp))
                return false;

            ftpRequest.Method = "STOR";
            ftpRequest.UseBinary = true;
            // The declared length is the local file size, which is also the denominator of the
            // percentage below.
            ftpRequest.ContentLength = fileinfo.Length;

            int buffLength = 2048;
            byte[] buff = new byte[buffLength];
            int contentLen;
            FileStream fs = fileinfo.OpenRead();

            // ServicePointManager is process-wide, so this limit applies to every later connection
            // in the application, not just this upload.
            System.Net.ServicePointManager.DefaultConnectionLimit = 2;

            bool flag = true;

            try
            {
                byteInviati = 0;

                Stream strm = ftpRequest.GetRequestStream();

                contentLen = fs.Read(buff, 0, buffLength);

                while (contentLen != 0)
                {
                    strm.Write(buff, 0, contentLen);

                    contentLen = fs.Read(buff, 0, buffLength);

                    byteInviati += contentLen;

                    // The product is computed in long so files larger than about 21 MB do not
                    // overflow int before the division; for example 4096 bytes of an 8192-byte
                    // file gives 50. An empty file skips the loop, so no division takes place.
                    Percentuale = (int)(byteInviati * 100L / fileinfo.Length);
                }


                strm.Flush();
                strm.Close();

                // Getting the response after closing the request stream is where the server
                // confirms the STOR; an error reported at this point goes to the catch and the
                // method returns false.
                WebResponse myResp = ftpRequest.GetResponse();

                if (myResp != null)
                {
                    myResp.Close();
                }

                fs.Close();
            }
            catch (Exception ex)
            {
                // Failures inside the try, including a rejected upload, become a message box and
                // false; exceptions from building the URI or opening the local file happen before
                // the try and reach the caller.
                flag = false;
                MessageBox.Show(ex.Message, "Upload Error");
            }

            return flag;
        }

        public bool ScaricoFtp(string cartellaftp, string filename)
        {
            return ScaricoFtp(cartellaftp,filename,null);
        }

        /// <summary>
        /// Two requests are made: SIZE to learn the total, then RETR to fetch the data. The file is
        /// always written first to the DNRCOPIETEMP folder of the shared server folder, and is then
        /// moved when a destination folder is given.
        /// </summary>
        public bool ScaricoFtp(string cartellaftp, string filename, string cartelladestinazione)
        {
            try
            {
                string uri = InfoGlobali.IndirizzoFtp + "/" + cartellaftp + "/" + filename;

                FtpWebRequest ftpRequest = (FtpWebRequest)WebRequest.Create(new Uri(uri));
                ftpRequest.Credentials = new NetworkCredential(InfoGlobali.UserFtp, InfoGlobali.PasswordFtp);
                // The size is needed as the denominator of the percentage, since the download loop
                // has no other total.
                ftpRequest.Method = WebRequestMethods.Ftp.GetFileSize;
                FtpWebResponse response = (FtpWebResponse)ftpRequest.GetResponse();

                long fileSize = response.ContentLength;

                // A fresh request is required because an FtpWebRequest cannot be sent a second
                // time.
                ftpRequest = (FtpWebRequest)WebRequest.Create(new Uri(uri));
                ftpRequest.Credentials = new NetworkCredential(InfoGlobali.UserFtp, InfoGlobali.PasswordFtp);
                ftpRequest.KeepAlive = false;
                ftpRequest.Method = WebRequestMethods.Ftp.DownloadFile;
                ftpRequest.UseBinary = true;
                ftpRequest.Proxy = null;
                ftpRequest.UsePassive = true;

                response = (FtpWebResponse)ftpRequest.GetResponse();

                Stream stream = response.GetResponseStream();
                // FileMode.Create overwrites a temporary file with the same name left by an
                // earlier download.
                FileStream fileSvr = new FileStream("\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\DNRCOPIETEMP\\" + filename, FileMode.Create);

                int buffLength = 2048;
                int DnldNum = 0;
                byte[] buff = new byte[buffLength];
                int contentLen = stream.Read(buff, 0, buffLength);

                while (contentLen > 0)
                {
                    fileSvr.Write(buff, 0, contentLen);

                    contentLen = stream.Read(buff, 0, buffLength);

                    DnldNum += contentLen;
                    // Computed in long like the upload; for example 1024 bytes of a 4096-byte file
                    // gives 25.
                    Percentuale =   (int)(DnldNum * 100L / fileSize);

                }

                fileSvr.Close();
                response.Close();

                // Without a destination the file stays in the shared temporary folder; with one,
                // an existing file of the same name there is deleted first so File.Move does not
                // fail.
                if (!string.IsNullOrEmpty(cartelladestinazione))
                {
                    string fileatemp = cartelladestinazione + "\\" + filename;

                    if (File.Exists(fileatemp))
                        File.Delete(fileatemp);

                    File.Move("\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\DNRCOPIETEMP\\" + filename, fileatemp);
                }
            }
            catch (WebException ex)
            {
                MessageBox.Show(ex.Message, "Download Error");
                return false;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Download Error");
                return false;
            }

            return true;
        }

        public bool ScaricoHttp(string cartellaftp, string filename)
        {
            return ScaricoHttp(cartellaftp, filename, null);
        }

        /// <summary>
        /// Unlike the FTP download, a given destination is written directly, after deleting any
        /// existing file with that name; only without a destination does the file go to the shared
        /// temporary folder.
        /// </summary>
        public bool ScaricoHttp(string cartellaftp, string filename, string cartelladestinazione)
        {
            string fileStreamLocation = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\DNRCOPIETEMP\\" + filename;

            if (!string.IsNullOrEmpty(cartelladestinazione))
            {
                fileStreamLocation = cartelladestinazione + "\\" + filename;

                if (File.Exists(fileStreamLocation))
                    File.Delete(fileStreamLocation);
            }

            try
            {
                var client = new System.Net.WebClient();

                client.DownloadProgressChanged += new DownloadProgressChangedEventHandler(Client_DownloadProgressChanged); ;

                var uri = new System.Uri(InfoGlobali.IndirizzoHttp + "/" + cartellaftp + "/" + filename);

                client.Credentials = new NetworkCredential(InfoGlobali.UserFtp, InfoGlobali.PasswordFtp);

                // DownloadFileAsync returns at once, and the loop below blocks the calling thread,
                // checking every 100 ms, until the client finishes; progress arrives meanwhile
                // through Client_DownloadProgressChanged.
                client.DownloadFileAsync(uri, fileStreamLocation);

                while (client.IsBusy)
                {
                    Thread.Sleep(100);
                }
            }
            catch (WebException ex)
            {
                MessageBox.Show(ex.Message, "Download Error");
                return false;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Download Error");
                return false;
            }
            return true;
        }

        /// <summary>
        /// Converts the received and total byte counts to double and scales them, so 512 of 2048
        /// bytes sets Percentuale to 25; each progress event then pauses its thread for 10 ms.
        /// </summary>
        void Client_DownloadProgressChanged(object sender, DownloadProgressChangedEventArgs e)
        {
            double bytesIn = double.Parse(e.BytesReceived.ToString());

            double totalBytes = double.Parse(e.TotalBytesToReceive.ToString());

            Percentuale = (int)(bytesIn / totalBytes * 100);

            Thread.Sleep(10);
        }


        //Metodo per scaricare il file per via stream
        public Stream ScaricoStreamHttp(string cartellaftp, string filename)
        {
            var uri = new System.Uri(InfoGlobali.IndirizzoHttp + "/" + cartellaftp + "/" + filename);

            try
            {
                // The whole file is held in memory as one byte array, and the returned
                // MemoryStream starts at position zero; on any error a message is shown and null
                // is returned.
                var client = new System.Net.WebClient();

                client.DownloadProgressChanged += new DownloadProgressChangedEventHandler(Client_DownloadProgressChanged); ;

                client.Credentials = new NetworkCredential(InfoGlobali.UserFtp, InfoGlobali.PasswordFtp);

                byte[] data = client.DownloadData(uri);

                while (client.IsBusy)
                    Thread.Sleep(100);

                Stream ddocStream = new MemoryStream(data);

                return ddocStream;
            }
            catch (WebException ex)
            {
                MessageBox.Show(ex.Message, "Download Error");
                return null;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Download Error");
                return null;
            }
        }

        /// <summary>
        /// Sends DELE for the named file, closing the response on success; errors show a message
        /// box and return false.
        /// </summary>
        public bool CancellaFtp(string cartellaftp, string filename)
        {
            try
            {
                string uri = InfoGlobali.IndirizzoFtp + "/" + cartellaftp + "/" + filename;

                FtpWebRequest ftpRequest = (FtpWebRequest)WebRequest.Create(new Uri(uri));
                ftpRequest.Credentials = new NetworkCredential(InfoGlobali.UserFtp, InfoGlobali.PasswordFtp);

                ftpRequest.KeepAlive = false;
                ftpRequest.Method = WebRequestMethods.Ftp.DeleteFile;
                ftpRequest.UseBinary = true;
                ftpRequest.Proxy = null;
                ftpRequest.UsePassive = true;

                FtpWebResponse response = (FtpWebResponse)ftpRequest.GetResponse();

                response.Close();
            }
            catch (WebException ex)
            {
                MessageBox.Show(ex.Message, "Download Error");
                return false;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Download Error");
                return false;
            }

            return true;
        }

        /// <summary>
        /// Lists the folder and, when the server answers 550, issues MKD to create it; true means
        /// the folder existed or was created. Any other listing error returns false without a
        /// message, while a failed MKD shows its message before returning false.
        /// </summary>
        private bool FtpDirectoryExists(string directory)
        {
            string uri = InfoGlobali.IndirizzoFtp + "/" + directory;

            FtpWebRequest ftpRequest = (FtpWebRequest)WebRequest.Create(new Uri(uri));
            ftpRequest.Credentials = new NetworkCredential(InfoGlobali.UserFtp, InfoGlobali.PasswordFtp);
            
            try
            {
                ftpRequest.Method = "LIST";

                FtpWebResponse response = (FtpWebResponse)ftpRequest.GetResponse();
                response.Close();
            }
            catch (WebException ex)
            {
                FtpWebResponse response = (FtpWebResponse)ex.Response;

                if (response.StatusCode == FtpStatusCode.ActionNotTakenFileUnavailable)
                {
                    try
                    {
                        // The listing request has already been sent, so MKD needs a new request
                        // object.
                        ftpRequest = (FtpWebRequest)WebRequest.Create(new Uri(uri));
                        ftpRequest.Credentials = new NetworkCredential(InfoGlobali.UserFtp, InfoGlobali.PasswordFtp);
                        ftpRequest.Method = "MKD";

                        response = (FtpWebResponse)ftpRequest.GetResponse();
                        response.Close();
                    }
                    catch (WebException ex2)
                    {
                        MessageBox.Show(ex2.Message);
                        return false;
                    }
                }
                else
                {
                    return false;
                }
            }
            return true;
        }

        /// <summary>
        /// Names come from the web service rather than from FTP; an empty estensione keeps every
        /// name, otherwise the name must end with it, case-sensitively. Errors from the service are
        /// not caught here and reach the caller.
        /// </summary>
        public string[] GetFileListWS(string cartellaftp, string estensione)
        {
            LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient client;

            client = EndPoints.CreaIstanzaWSAttivazioni();

            List<string> list = new List<string>();

            foreach (string file in client.GetElencoFiles(cartellaftp))
            {
                if (estensione == String.Empty || file.EndsWith(estensione))
                    list.Add(file);
            }

            return list.ToArray();
        }

        /// <summary>
        /// Reads the FTP detail listing and treats each line as fixed columns: the entry type is
        /// read at column 25 and the name from column 39 to the end. With estensione "dir" it keeps
        /// directories other than ".", ".." and names starting with "_"; any other value keeps
        /// entries that are not directories and match the extension. Any error returns null.
        /// </summary>
        public string[] GetFileList(string cartellaftp, string estensione)
        {
            string[] downloadFiles = null;
            // Lowering the extension makes "ZIP" and "zip" the same filter; the line it is
            // compared with is not lowered here.
            estensione = estensione.ToLower();
            StringBuilder result = new StringBuilder();
            WebResponse response = null;
            StreamReader reader = null;

            try
            {
                FtpWebRequest reqFTP;
                reqFTP = (FtpWebRequest)FtpWebRequest.Create(new Uri(InfoGlobali.IndirizzoFtp + "/" + cartellaftp));
                reqFTP.UseBinary = true;
                reqFTP.Credentials = new NetworkCredential(InfoGlobali.UserFtp, InfoGlobali.PasswordFtp);
                reqFTP.Method = WebRequestMethods.Ftp.ListDirectoryDetails;
                reqFTP.Proxy = null;
                reqFTP.KeepAlive = false;
                reqFTP.UsePassive = true;

                response = reqFTP.GetResponse();
                reader = new StreamReader(response.GetResponseStream());

                // This lowers the first line only; lines read at the end of the loop keep their
                // case. An empty listing makes ReadLine return null, ToLower throws, and the catch
                // returns null.
                String line = reader.ReadLine().ToLower();
                while (line != null)
                {
                    bool filtro = true;

                    switch (estensione)
                    {
                        case "dir":
                            if (line.Substring(25, 3).ToLower() != "dir")
                                filtro = false;

                            if (line.Substring(39) == "." || line.Substring(39) == ".." || line.Substring(39, 1) == "_")
                                filtro = false;
                            break;

                        default:
                            // Because && binds tighter than ||, a line is dropped when the
                            // extension is non-empty and absent, or when the line starts with "d";
                            // with extension "pdf" a line ending in a.txt is dropped.
                            if (estensione != string.Empty && !line.Contains("." + estensione) || line.Substring(0, 1).ToLower() == "d")
                                filtro = false;
                            break;
                    }

                    if (filtro)
                    {
                        result.Append(line.Substring(39));
                        result.Append("\n");
                    }
                    line = reader.ReadLine();
                }
                // Removing the last "\n" keeps Split from producing an empty last item:
                // "a.pdf\nb.pdf\n" gives two names. When no line was kept, LastIndexOf returns -1,
                // Remove throws and the catch returns null.
                result.Remove(result.ToString().LastIndexOf('\n'), 1);
                return result.ToString().Split('\n');
            }
            catch (Exception xe) 
            {
                // The reader and response are closed in this block only.
                if (reader != null)
                {
                    reader.Close();
                }
                if (response != null)
                {
                    response.Close();
                }
                downloadFiles = null;
                return downloadFiles;
            }
        }

        /// <summary>
        /// Applies the same filter and adds one DateTime to listadate for each kept entry, at the
        /// same index as its name. The list is created before the request, so after a failure the
        /// caller gets null names with an empty or partial list.
        /// </summary>
        public string[] GetFileList(string cartellaftp, string estensione,out List<DateTime> listadate)
        {
            string[] downloadFiles = null;
            listadate = new List<DateTime>();
            estensione = estensione.ToLower();
            StringBuilder result = new StringBuilder();
            WebResponse response = null;
            StreamReader reader = null;

            try
            {
                FtpWebRequest reqFTP;
                reqFTP = (FtpWebRequest)FtpWebRequest.Create(new Uri(InfoGlobali.IndirizzoFtp + "/" + cartellaftp));
                reqFTP.UseBinary = true;
                reqFTP.Credentials = new NetworkCredential(InfoGlobali.UserFtp, InfoGlobali.PasswordFtp);
                reqFTP.Method = WebRequestMethods.Ftp.ListDirectoryDetails;
                reqFTP.Proxy = null;
                reqFTP.KeepAlive = false;
                reqFTP.UsePassive = true;

                response = reqFTP.GetResponse();
                reader = new StreamReader(response.GetResponseStream());

                String line = reader.ReadLine();
                while (line != null)
                {
                    bool filtro = true;

                    switch (estensione)
                    {
                        case "dir":
                            if (line.Substring(25, 3).ToLower() != "dir")
                                filtro = false;

                            if (line.Substring(39) == "." || line.Substring(39) == ".." || line.Substring(39, 1) == "_")
                                filtro = false;
                            break;

                        default:
                            // Here both the line and the extension are lowered for every line, so
                            // the match ignores case on all lines.
                            if (estensione != string.Empty && !line.ToLower().Contains("." + estensione.ToLower()) || line.Substring(0, 1).ToLower() == "d")
                                filtro = false;
                            break;
                    }

                    if (filtro)
                    {
                        result.Append(line.Substring(39));

                        // Month is read from columns 0-1, day 3-4, two-digit year 6-7 plus 2000,
                        // hour 10-11, minute 13-14 and AM/PM from 15-16; "02:30PM" becomes 14:30,
                        // while "12:15PM" stays 12:15. Seconds are always 0, and a non-numeric
                        // column throws, so the whole call returns null.
                        short ore = Convert.ToInt16(line.Substring(10, 2));
                        short minuti = Convert.ToInt16(line.Substring(13, 2));
                        if (line.Substring(15,2).ToLower()=="pm" && ore<12)
                            ore += 12;

                        listadate.Add(new DateTime(Convert.ToInt16(line.Substring(6, 2)) + 2000 ,Convert.ToInt16(line.Substring(0, 2)) , Convert.ToInt16(line.Substring(3, 2)), ore, minuti, 0)); 

                        result.Append("\n");
                    }

                    line = reader.ReadLine();
                }
                result.Remove(result.ToString().LastIndexOf('\n'), 1);
                return result.ToString().Split('\n');
            }
            catch (Exception xe)
            {
                if (reader != null)
                {
                    reader.Close();
                }
                if (response != null)
                {
                    response.Close();
                }
                downloadFiles = null;
                return downloadFiles;
            }
        }

        //Esegue una verifica effettiva se il file esiste o meno sul server http
        public bool VerificaEsistenzaFileRemote(String url)
        {
            // Any exception from GetResponse, whether a missing file, a rejected login or an
            // unreachable host, gives false, so false means the request failed; a successful
            // response is closed in finally before true is returned.
            WebRequest request = WebRequest.Create(url);

            WebResponse response = null;
            try
            {                
                response = request.GetResponse();

            }

            catch (Exception ex)
            {                

                return false;
            }
            finally
            {
                if (response != null) response.Close();
            }

            return true;
        }
    }
}
