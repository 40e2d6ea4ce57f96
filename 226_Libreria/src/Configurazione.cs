using System;
using System.Collections;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Windows;
using System.Windows.Forms;
using System.Xml;
using System.Xml.Linq;
using Microsoft.SqlServer.Management.Smo;
using Newtonsoft.Json;

namespace Libreria
{
    public static class XMLHelper
    {
        /// <summary>
        /// Ritorna tutti gli elementi XElement di tutto il file XML
        /// </summary>
        public static IEnumerable<XElement> getDescendants(XDocument doc, string valore)
        {
            // Matches any element whose local name contains the value anywhere, ignoring case,
            // unlike the exact-name overloads below.
            StringComparison comparison = StringComparison.InvariantCultureIgnoreCase;
            // The query is lazy, so it runs each time the result is enumerated and reflects the
            // document at that time.
            IEnumerable<XElement> l = from x in doc.Root.Descendants()
                                      where x.Name.LocalName.IndexOf(valore, comparison) != -1
                                      select x;
            return l;
        }
        private static string getAttributeValue(XElement element, string name)
        {
            // Returns an empty string both when the attribute is missing and when it is present
            // but empty; callers cannot tell the two apart.
            var attribute = element.Attributes().FirstOrDefault(x => x.Name == name);
            return attribute == null ? string.Empty : attribute.Value;
        }

        /// <summary>
        /// Ritorna tutti gli elementi XElement di tutto il file XML con il nome esatto
        /// </summary>
        public static IEnumerable<XElement> getExactDescendants(XDocument doc, string valore)
        {
            IEnumerable<XElement> l = from x in doc.Root.Descendants()
                                      where x.Name.LocalName == valore
                                      select x;
            return l;
        }
        /// <summary>
        /// Ritorna tutti gli elementi XElement di un elemento del file XML con il nome esatto
        /// </summary>
        public static IEnumerable<XElement> getExactDescendants(XElement element, string valore)
        {
            IEnumerable<XElement> l = from x in element.Descendants()
                                      where x.Name.LocalName == valore
                                      select x;
            return l;
        }
        /// <summary>
        /// Ritorna tutti gli elementi XElement di tutto il file XML
        /// </summary>
        public static IEnumerable<XElement> getDescendants(XElement element, string valore)
        {
            IEnumerable<XElement> l = from x in element.Descendants()
                                      where x.Name.LocalName == valore
                                      select x;
            return l;
        }
        /// <summary>
        /// Ritorna il valore di un elemento del file XML senza conoscere il nodo
        /// </summary>
        public static string? getDescendantValue(XElement element, string name)
        {
            // Only the first match in document order is used; bridator Value joins the text of all
            // nested descendants.
            XElement? xmlelement = (from x in element.Descendants()
                                    where x.Name.LocalName == name
                                    select x)
                                  .FirstOrDefault();
            if (xmlelement == null) return null;
            else return xmlelement.Value.ToString();
        }
        /// <summary>
        /// Ritorna il valore di un attributo di un elemento del file XML
        /// </summary>
        public static string GetAttributeValue(XElement element, string name)
        {
            var attribute = element.Attributes().FirstOrDefault(x => x.Name == name);
            return attribute == null ? string.Empty : attribute.Value;
        }
        /// <summary>
        /// Aggiunge un elemento con il suo valore a un elemento di un documento esistente
        /// </summary>
        public static void AddElement(XmlDocument xml, XmlElement element, string name, string value)
        {
            var node = (XmlElement)element.AppendChild(xml.CreateElement(name));
            node.InnerText = value;
        }
    }
    public class Zip
    {
        /// <summary>
        /// 81920 bytes is the copy buffer size for the System.IO.Compression paths.
        /// </summary>
        static int bufferSize = 81920;
        public static void ZipFiles(string inputFolderPath, string outputPathAndFile, string password)
        {

            ZipFiles(inputFolderPath, outputPathAndFile, password, false);
        }
        /// <summary>
        /// Serve a creare uno ZIP dei file di una cartella
        /// </summary>
        /// <param name="inputFolderPath">cartella da zippare</param>
        /// <param name="outputPathAndFile">file di destinazione</param>
        /// <param name="password">password</param>
        /// <param name="swnoultimacartella">nella zip non mette l'ultima cartella es. se faccio la zip della cartella c:\TMP  mette dentro c:\ mentre se sw=true mette dentro TMP </param>
        public static void ZipFiles(string inputFolderPath, string outputPathAndFile, string password, bool swnoultimacartella)
        {
            if (!string.IsNullOrEmpty(password))
            {
                ArrayList ar = GenerateFileList(inputFolderPath); // generate file list
                int TrimLength = 0;
                // The trim length removes the folder prefix plus the separator from each full
                // path, e.g. parent "C:\" (length 3) gives 4, so "C:\TMP\a.txt" becomes
                // "TMP\a.txt".
                if (swnoultimacartella) TrimLength = inputFolderPath.Length;
                else TrimLength = Directory.GetParent(inputFolderPath).ToString().Length;
                TrimLength += 1;  //remove '\'
                FileStream ostream;
                byte[] obuffer;
                // The output name is joined onto the input folder, so the archive is written
                // inside the folder being zipped.
                string outPath = inputFolderPath + "\\" + outputPathAndFile;
                ICSharpCode.SharpZipLib.Zip.ZipOutputStream oZipStream = new ICSharpCode.SharpZipLib.Zip.ZipOutputStream(File.Create(outPath));
                if (!string.IsNullOrEmpty(password)) oZipStream.Password = password;
                oZipStream.SetLevel(9);
                ICSharpCode.SharpZipLib.Zip.ZipEntry oZipEntry;

                foreach (string Fil in ar)
                {
                    // An entry ending in "/" comes from an empty folder in GenerateFileList and is
                    // written as a directory entry with no data.
                    oZipEntry = new ICSharpCode.SharpZipLib.Zip.ZipEntry(Fil.Remove(0, TrimLength));
                    oZipStream.PutNextEntry(oZipEntry);

                    if (!Fil.EndsWith("/"))
                    {

                        ostream = File.OpenRead(Fil);
                        obuffer = new byte[ostream.Length];
                        ostream.Read(obuffer, 0, obuffer.Length);
                        oZipStream.Write(obuffer, 0, obuffer.Length);
                        ostream.Close();
                    }
                }
                oZipStream.Finish();
                oZipStream.Close();
            }
            else
            {
                if (!Directory.Exists(inputFolderPath))
                    throw new DirectoryNotFoundException($"Cartella non trovata: {inputFolderPath}");
                if (File.Exists(outputPathAndFile))
                    File.Delete(outputPathAndFile);

                // With the flag set, subfolders are included with relative names; without it only
                // top-level files are added, with bare file names.
                var files = swnoultimacartella
                    ? Directory.GetFiles(inputFolderPath, "*", SearchOption.AllDirectories)
                    : Directory.GetFiles(inputFolderPath, "*", SearchOption.TopDirectoryOnly);
                // The byte total and processed counter are computed but not reported in this
                // overload.
                long totalBytes = 0;
                foreach (var f in files)
                    totalBytes += new FileInfo(f).Length;
                long processedBytes = 0;
                var outPath = inputFolderPath + "\\" + outputPathAndFile;
                using (var fsOut = new FileStream(outPath, FileMode.Create))
                using (var archive = new ZipArchive(fsOut, ZipArchiveMode.Create))
                {
                    foreach (var f in files)
                    {
                        var entryName = swnoultimacartella
                        ? Path.GetRelativePath(inputFolderPath, f)
                        : Path.GetFileName(f);
                        var entry = archive.CreateEntry(entryName, CompressionLevel.Optimal);
                        using (var fsInput = new FileStream(f, FileMode.Open, FileAccess.Read))
                        using (var entryStream = entry.Open())
                        {
                            byte[] buffer = new byte[bufferSize];
                            int read;
                            while ((read = fsInput.Read(buffer, 0, buffer.Length)) > 0)
                            {
                                entryStream.Write(buffer, 0, read);
                            }
                        }
                    }
                }
            }
        }
        public static void ZipFiles(string inputFolderPath, string outputPathAndFile, System.Collections.ArrayList ar)
        {
            using (var fsOut = new FileStream(outputPathAndFile, FileMode.Create))
            using (var archive = new ZipArchive(fsOut, ZipArchiveMode.Create))
                foreach (string f in ar)
                {
                    // Entries use only the file name, so two files with the same name in different
                    // folders become duplicate entries.
                    var entryName = Path.GetFileName(f);
                    var entry = archive.CreateEntry(entryName, CompressionLevel.Optimal);
                    using (var fsInput = new FileStream(f, FileMode.Open, FileAccess.Read))
                    using (var entryStream = entry.Open())
                    {
                        byte[] buffer = new byte[bufferSize];
                        int read;
                        while ((read = fsInput.Read(buffer, 0, buffer.Length)) > 0)
                        {
                            entryStream.Write(buffer, 0, read);
                        }
                    }
                }
        }
        public static void ZipFiles(string outputPathAndFile, System.Collections.ArrayList ar)
        {
            ZipFiles(outputPathAndFile, ar, null);
        }
        /// <summary>
        /// fazip serve a fare la zip con una password di una lista di files 

        /// </summary>
        /// <param name="outputPathAndFile">zip di uscita</param>
        /// <param name="ar">lista dei file con percorso</param>
        /// <param name="password">password di apertura</param>
        public static void ZipFiles(string outputPathAndFile, System.Collections.ArrayList ar, string password)
        {
            // Files missing from disk are skipped here, while the unencrypted branch below throws
            // when a file cannot be opened.
            if (!string.IsNullOrEmpty(password))
            {
                int TrimLength;
                FileStream ostream;
                byte[] obuffer;
                string outPath = outputPathAndFile;
                ICSharpCode.SharpZipLib.Zip.ZipOutputStream oZipStream = new ICSharpCode.SharpZipLib.Zip.ZipOutputStream(File.Create(outPath));// create zip stream
                oZipStream.Password = password;
                oZipStream.SetLevel(9); // maximum compression
                ICSharpCode.SharpZipLib.Zip.ZipEntry oZipEntry;

                foreach (string Fil in ar)// for each file, generate a zipentry
                {
                    if (File.Exists(Fil) == true)
                    {
                        var fileInfo = new FileInfo(Fil);
                        // Removes the directory and bridator separator, leaving just the file name as
                        // the entry name.
                        TrimLength = (fileInfo.DirectoryName.Length + 1);
                        oZipEntry = new ICSharpCode.SharpZipLib.Zip.ZipEntry(Fil.Remove(0, TrimLength)); // remove the drive letter
                        oZipStream.PutNextEntry(oZipEntry);

                        if (!Fil.EndsWith("/"))
                        {
                            // if a file ends with '/' it's a directory   
                            ostream = File.OpenRead(Fil);
                            obuffer = new byte[ostream.Length];
                            ostream.Read(obuffer, 0, obuffer.Length);
                            oZipStream.Write(obuffer, 0, obuffer.Length);
                            ostream.Close();
                        }
                    }
                }
                oZipStream.Finish();
                oZipStream.Close();
            }
            else
            {
                using (var fsOut = new FileStream(outputPathAndFile, FileMode.Create))
                using (var archive = new ZipArchive(fsOut, ZipArchiveMode.Create))
                    foreach (string f in ar)
                    {
                        var entryName = Path.GetFileName(f);
                        var entry = archive.CreateEntry(entryName, CompressionLevel.Optimal);
                        using (var fsInput = new FileStream(f, FileMode.Open, FileAccess.Read))
                        using (var entryStream = entry.Open())
                        {
                            byte[] buffer = new byte[bufferSize];
                            int read;
                            while ((read = fsInput.Read(buffer, 0, buffer.Length)) > 0)
                            {
                                entryStream.Write(buffer, 0, read);
                            }
                        }
                    }
            }
        }
        /// <summary>
        /// Encodes the <paramref name="originalPassword"/> to a hex encoded password (upper case).
        /// </summary>
        /// <param name="originalPassword">The original password.</param>
        public static string EncodePassword(string originalPassword)
        {
            // Produces dash-separated uppercase hex pairs from the system default encoding, so the
            // result depends on the machine's code page.
            var bytes = System.Text.Encoding.Default.GetBytes(originalPassword);
            return BitConverter.ToString(bytes);
        }
        /// <summary>
        /// Serve a creare uno ZIP con un solo File senza password
        /// </summary>
        /// <param name="fileoutput">Zip da generare</param>
        /// <param name="filedacomprimere">File da comprimere</param>
        public static void CreaFileZip(string fileoutput, string filedacomprimere)
        {
            zippafilesingolo(fileoutput, filedacomprimere, null, null);
        }
        public static void CreaFileZip(string fileoutput, string filedacomprimere, IProgress<int> progress)
        {
            zippafilesingolo(fileoutput, filedacomprimere, null, progress);
        }
        /// <summary>
        /// Serve a creare uno ZIP con un solo File con o senza password
        /// </summary>
        /// <param name="fileoutput">Zip da generare</param>
        /// <param name="filedacomprimere">File da comprimere</param>
        /// <param name="password">Password di accesso al file</param>
        private static void zippafilesingolo(string fileoutput, string filedacomprimere, string password, IProgress<int> progress)
        {

            if (!string.IsNullOrEmpty(password))
            {
                // ZipFile.Create starts a new archive; the file is added inside BeginUpdate and
                // CommitUpdate, and the password is set before the commit.
                var zip = ICSharpCode.SharpZipLib.Zip.ZipFile.Create(fileoutput);
                zip.BeginUpdate();

                var fileInfo = new FileInfo(filedacomprimere);
                zip.Add(filedacomprimere, fileInfo.Name);  // il secondo parametro è il nome interno che avrà nello zip (opzionale)

                if (!string.IsNullOrEmpty(password))
                    zip.Password = password;

                zip.CommitUpdate();
                zip.Close();
            }
            else
            {
                if (!File.Exists(filedacomprimere))
                    throw new FileNotFoundException($"File non trovato: {filedacomprimere}");
                if (File.Exists(fileoutput))
                    File.Delete(fileoutput);

                // Progress percent is processed bytes times 100 over total bytes, e.g. 40960 of
                // 81920 gives 50.
                long totalBytes = new FileInfo(filedacomprimere).Length;
                long processedBytes = 0;

                using (var fsOut = new FileStream(fileoutput, FileMode.Create))
                using (var archive = new ZipArchive(fsOut, ZipArchiveMode.Create))
                {
                    var entry = archive.CreateEntry(Path.GetFileName(filedacomprimere), CompressionLevel.Optimal);
                    using (var fsInput = new FileStream(filedacomprimere, FileMode.Open, FileAccess.Read))
                    using (var entryStream = entry.Open())
                    {
                        byte[] buffer = new byte[bufferSize];
                        int read;
                        while ((read = fsInput.Read(buffer, 0, buffer.Length)) > 0)
                        {
                            entryStream.Write(buffer, 0, read);
                            processedBytes += read;
                            if (progress != null)
                            {
                                // An empty source file never enters the loop, so this division by
                                // a zero total is not reached.
                                int percent = (int)((processedBytes * 100) / totalBytes);
                                progress.Report(percent);
                            }
                        }
                    }
                }
            }
        }
        public static void CreaFileZip(string fileoutput, string filedacomprimere, string password)
        {
            zippafilesingolo(fileoutput, filedacomprimere, password, null);
        }

        /// <summary>
        /// Serve a generare la lista dei file che fanno parte di una cartella
        /// </summary>
        private static ArrayList GenerateFileList(string Dir)
        {
            // Lists files recursively; a folder with no files and no subfolders is added as bridator
            // path plus "/" so it survives in the archive.
            ArrayList fils = new ArrayList();
            bool Empty = true;
            foreach (string file in Directory.GetFiles(Dir)) // add each file in directory
            {
                fils.Add(file);
                Empty = false;
            }

            if (Empty)
            {
                if (Directory.GetDirectories(Dir).Length == 0)
                // if directory is completely empty, add it
                {
                    fils.Add(Dir + "/");
                }
            }
            foreach (string dirs in Directory.GetDirectories(Dir)) // recursive
            {
                foreach (object obj in GenerateFileList(dirs))
                {
                    fils.Add(obj);
                }
            }
            return fils; // return file list
        }
        /// <summary>
        /// Serve a decomprimere uno zip con o senza password
        /// </summary>
        /// <param name="nomefilezip">nome del file zip</param>
        /// <param name="cartellaoutput"> cartella di ritorno</param>
        /// <param name="password">eventuale password</param>
        /// <param name="cancellafile">cancella lo zip al termine</param>
        public static bool UnZipFiles(string nomefilezip, string cartellaoutput, string password, bool cancellafile)
        {
            return UnZipFiles(nomefilezip, cartellaoutput, password, cancellafile, null);
        }
        /// <summary>
        /// Serve a decomprimere uno zip con o senza password
        /// </summary>
        /// <param name="nomefilezip">nome del file zip</param>
        /// <param name="cartellaoutput"> cartella di ritorno</param>
        /// <param name="password">eventuale password</param>
        /// <param name="cancellafile">cancella lo zip al termine</param>
        public static bool UnZipFiles(string nomefilezip, string cartellaoutput, string password, bool cancellafile, IProgress<int> progress)
        {
            bool bRet = true;
            try
            {
                if (!string.IsNullOrEmpty(password))
                {

                    // With a password, entries are streamed with SharpZipLib; without one,
                    // System.IO.Compression reads the archive and reports progress.
                    ICSharpCode.SharpZipLib.Zip.ZipInputStream s = new ICSharpCode.SharpZipLib.Zip.ZipInputStream(File.OpenRead(nomefilezip));
                    if (!string.IsNullOrEmpty(password)) s.Password = password;
                    ICSharpCode.SharpZipLib.Zip.ZipEntry theEntry;
                    string dirpath = string.Empty;
                    while ((theEntry = s.GetNextEntry()) != null)
                    {
                        string directoryName = cartellaoutput;

                        string fileName = Path.GetFileName(theEntry.Name);

                        if (!string.IsNullOrEmpty(directoryName))
                        {
                            Directory.CreateDirectory(directoryName);
                        }
                        if (fileName != String.Empty)
                        {
                            // Entries whose name contains ".ini" are never extracted.
                            if (theEntry.Name.IndexOf(".ini") < 0)
                            {
                                string fullPath = directoryName + "\\" + theEntry.Name;
                                // Drops a space right after a separator so that names such as "\
                                // x" map to "\x".
                                fullPath = fullPath.Replace("\\ ", "\\");
                                // Rejects entry names whose resolved path leaves the output
                                // folder, for example names with "..", before any file is created.
                                if (!IsInsideFolder(directoryName + "\\", fullPath))
                                    throw new IOException($"Percorso non valido nello zip: {theEntry.Name}");
                                string fullDirPath = Path.GetDirectoryName(fullPath);
                                if (!Directory.Exists(fullDirPath)) Directory.CreateDirectory(fullDirPath);
                                FileStream streamWriter = File.Create(fullPath);
                                int size = 2048;
                                byte[] data = new byte[2048];
                                while (true)
                                {
                                    size = s.Read(data, 0, data.Length);
                                    if (size > 0)
                                    {
                                        streamWriter.Write(data, 0, size);
                                    }
                                    else
                                    {
                                        break;
                                    }
                                }
                                streamWriter.Close();
                            }
                        }
                    }
                    s.Close();
                }
                else
                {
                    if (!File.Exists(nomefilezip))
                        throw new FileNotFoundException($"ZIP non trovato: {nomefilezip}");

                    if (!Directory.Exists(cartellaoutput))
                        Directory.CreateDirectory(cartellaoutput);

                    using (var archive = System.IO.Compression.ZipFile.OpenRead(nomefilezip))
                    {
                        // The total is the sum of uncompressed entry sizes, so the percentage
                        // follows written bytes across all entries.
                        long totalBytes = 0;
                        foreach (var entry in archive.Entries)
                            totalBytes += entry.Length;

                        long processedBytes = 0;

                        foreach (var entry in archive.Entries)
                        {
                            // Entries for folders have an empty name part; opening a FileStream on
                            // the folder path would throw and end the extraction with false.
                            string destPath = Path.Combine(cartellaoutput, entry.FullName);
                            if (!IsInsideFolder(cartellaoutput, destPath))
                                throw new IOException($"Percorso non valido nello zip: {entry.FullName}");
                            string dir = Path.GetDirectoryName(destPath);
                            if (!Directory.Exists(dir)) Directory.CreateDirectory(dir);

                            using (var entryStream = entry.Open())
                            using (var outStream = new FileStream(destPath, FileMode.Create, FileAccess.Write))
                            {
                                byte[] buffer = new byte[bufferSize];
                                int read;
                                while ((read = entryStream.Read(buffer, 0, buffer.Length)) > 0)
                                {
                                    outStream.Write(buffer, 0, read);
                                    processedBytes += read;

                                    if (progress != null)
                                    {
                                        // When every entry is empty the total is 0, but no bytes
                                        // are read, so this division does not run.
                                        int percent = (int)((processedBytes * 100) / totalBytes);
                                        progress.Report(percent);
                                    }
                                }
                            }
                        }
                    }
                }
                // The zip is deleted only after extraction completes without an exception.
                if (cancellafile) File.Delete(nomefilezip);
            }
            catch (Exception e)
            {
                // Any failure is appended to logunzip.TXT beside the executing assembly and
                // reported as false instead of being thrown.
                string path = Assembly.GetExecutingAssembly().Location;
                path = Path.GetDirectoryName(path);
                StreamWriter w = new StreamWriter(path + "\\logunzip.TXT", true);
                w.WriteLine(nomefilezip);
                w.WriteLine(e.Message);
                w.Flush();
                w.Close();
                return false;
            }
            return bRet;
        }
        private static bool IsInsideFolder(string basePath, string fullPath)
        {
            // An empty base becomes the current folder; the trailing separator stops "C:\out2\x"
            // from matching a base of "C:\out".
            string baseFull = Path.GetFullPath(string.IsNullOrEmpty(basePath) ? "." : basePath);
            if (!baseFull.EndsWith(Path.DirectorySeparatorChar.ToString()))
                baseFull += Path.DirectorySeparatorChar;
            // The comparison ignores case, matching Windows paths.
            return Path.GetFullPath(fullPath).StartsWith(baseFull, StringComparison.OrdinalIgnoreCase);
        }
        /// <summary>
        /// Serve a capire se un file è presente all'interno di uno zip
        /// </summary>
        /// <param name="nomezip">percorso dello zip</param>
        /// <param name="nomefile">file da cercare</param>
        public static bool FileExists(string nomezip, string nomefile)
        {
            ICSharpCode.SharpZipLib.Zip.ZipInputStream s = new ICSharpCode.SharpZipLib.Zip.ZipInputStream(File.OpenRead(nomezip));
            byte[] data = new byte[1024];

            // Names are compared case-insensitively and with the full entry path, so a file in a
            // subfolder needs bridator folder prefix.
            ICSharpCode.SharpZipLib.Zip.ZipEntry theEntry = s.GetNextEntry();
            bool risultato = false;
            while (theEntry != null)
            {
                if (theEntry.Name.ToUpper() == nomefile.ToUpper())
                {
                    risultato = true;
                    break;
                }
                theEntry = s.GetNextEntry();
            }
            s.Close();
            return risultato;
        }
    }

}
