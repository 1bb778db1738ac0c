/*
 * Runs the offline sending service behind a tray icon. A worker loop moves files from Pendientes
 * into EnProceso one at a time, loads each into a data object, uploads its XML to the global
 * database, and files it in Almacen with an Ok or ErrorN prefix. A second loop runs a status
 * update against each master database whose connection was learned from processed files. A third
 * watches how long the same document stays in process, and a named-pipe server lets other
 * processes query or start and stop the service. Status is the stop signal for the upload and
 * status-update loops, and Load must run first because it creates the folders, delegates and tasks
 * the rest uses.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using System.IO;
using System.IO.Pipes;
using System.Threading;
using System.Threading.Tasks;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using PeldarexOfflineDte;
using PeldarexUtilesCSharp.Encrypt;

namespace ElraRa
{
    public partial class FrmMenuPrincipal : Form
    {
        #region PRIVATE___________________________________________________________________________________________________
        /// <summary>
        /// Set while a pass of UpdateDteGlobal runs and cleared in its finally. A pass that finds
        /// it already set makes UpdateDteGlobal return, which completes its task.
        /// </summary>
        private bool _pasadaEnCurso = false;
        /// <summary>
        /// Running state of the service; the Status property keeps the tray menu label in step with
        /// it.
        /// </summary>
        private enum enumStatus
        {
            IN_EXECUTION,
            STOPPED
        }

        /// <summary>
        /// Windows sends this message (0x11) when the session is ending, and WndProc sees it before
        /// FormClosing runs.
        /// </summary>
        private static int WM_QUERYENDSESSION = 0x11;
        /// <summary>
        /// Static and never reset, so once a session end is seen, every later close skips the
        /// confirmation prompt.
        /// </summary>
        private static bool systemShutdown = false;
        /// <summary>
        /// MenuStrip1_ItemClicked compares the current menu label with these to choose between
        /// start and stop, so they must match what the Status setter writes.
        /// </summary>
        private const string _iniciar = "Iniciar"; //menu
        private const string _detener = "Detener"; //menu

        /// <summary>
        /// Keyed by the encrypted value passed as cypherRut, with the encrypted master connection
        /// string as value, both taken from processed files. It is reloaded from disk on each
        /// start, saved on each new key and on stop, and read by position in UpdateVenDte.
        /// </summary>
        private Dictionary<string, string> _dictMastersConnections;

        private enumStatus _status = enumStatus.STOPPED;

        /// <summary>
        /// Every write also relabels the toggle menu item: STOPPED shows _iniciar and IN_EXECUTION
        /// shows _detener. The worker loops poll the getter between steps as their stop signal.
        /// </summary>
        private enumStatus Status
        {
            get { return _status; }
            set
            {
                _status = value;
                if (value == enumStatus.STOPPED)
                    btnIniciarDetener.Text = _iniciar;
                else if (value == enumStatus.IN_EXECUTION)
                    btnIniciarDetener.Text = _detener;
            }
        }

        /// <summary>
        /// Created in Load. A finished task can't be started again, so StartServiceUpdateGlobalBd
        /// replaces the two status-driven ones when they have completed.
        /// </summary>
        private Task _taskUpdateDteBdGlobal;
        private Task _taskPipeServer;
        private Task _taskUpdateVenDte;
        private Task _taskCensusDteInProccess;
        /// <summary>
        /// Time of the last successful ActualizarEstadosVenDte per master key. UpdateVenDte skips a
        /// key for 10 minutes after its entry, and a failed run leaves the entry unchanged so the
        /// key is tried again on the next sweep.
        /// </summary>
        private Dictionary<string, DateTime> _dictLastUpdateVenDte = new Dictionary<string, DateTime>();

        /// <summary>
        /// 0 means no alert. CensusDteInProccess sets it to the current day of month once the same
        /// document has been in process over a day, and the pipe reports true for any non-zero
        /// value.
        /// </summary>
        private int documentInProccess = 0;

        //SERVICIO___________________________________________________________________________________________________
        /// <summary>
        /// Método que "actualza" de forma continua la BD Global con registros de la Offline. Los archivos de la carpeta
        /// Pendientes se mueven a la carpeta EnProceso y, una vez procesados, a la de Almacen.
        /// </summary>
        private void UpdateDteGlobal()
        {
            // Polled between steps. A stop takes effect at the next check and leaves any file
            // already in EnProceso there for the next start.
            while (Status != enumStatus.STOPPED)
            {
                // Runs on the UI thread and waits for it, hiding the form and showing the tray
                // icon on every pass.
                Invoke(_actionHideForm);

                // Returning here, rather than continuing, ends the task;
                // StartServiceUpdateGlobalBd builds a new one when the service is started again.
                if (_pasadaEnCurso || Status == enumStatus.STOPPED)
                    return;

                _pasadaEnCurso = true;

                try
                {
                    OfflineDataDto offlineDataDto = null;

                    // EnProceso is drained before anything new is taken from Pendientes. So at
                    // most one document is handled per pass, and a file left there by an earlier
                    // stop is resumed first.
                    var dirFilesEnviando = new DirectoryInfo(_pathEnProcesoEnvio);
                    var dirFilesPendientes = new DirectoryInfo(_pathPendiente);

                    if (dirFilesEnviando.GetFiles().Length != 0)
                    {
                        Helper.Elog("En ejecución.", false);
                        // Only the first file returned by GetFiles is handled in a pass.
                        var file1 = new Uri(dirFilesEnviando.GetFiles()[0].FullName);

                        // Names must split on ';' into at least four parts, with the document type
                        // at index 2 and the folio at index 3; "a;b;33;1234" yields type 33 and
                        // folio 1234.
                        if (dirFilesEnviando.GetFiles()[0].Name.Split(';').Length < 4)
                        {
                            //nombre de archivo no es un nombre que se espera
                            var destPathAlm = Path.Combine(_pathAlmacen, "Error1;" + DateTime.Now.ToString("dd") + ";"
                                                    + DateTime.Now.ToString("MM") + ";"
                                                    + DateTime.Now.ToString("yy") + ";"
                                                    + DateTime.Now.ToString("HH") + ";"
                                                    + DateTime.Now.ToString("mm") + ";" + Path.GetFileName(file1.LocalPath));
                            // Every outcome moves the file to Almacen as
                            // prefix;dd;MM;yy;HH;mm;original-name. The prefix (Error1 to Error5,
                            // or Ok) records where the pass ended, and ObtenerUlimosEnvios parses
                            // this layout back.
                            File.Move(file1.LocalPath, destPathAlm);
                            // Throwing just ends the pass: the catch below logs the message, and
                            // the finally clears the flag and pauses.
                            throw new Exception($"El archivo {Path.GetFileName(file1.LocalPath)} no pudo ser leido. Se ha movido al almacen.");
                        }

                        // Throwing on stop skips the remaining steps but still runs the finally,
                        // so the file stays in EnProceso.
                        if (Status == enumStatus.STOPPED)
                            throw new Exception("Detenido por el usuario.");

                        // Parsed only to reject names whose type or folio aren't numbers; the
                        // values used later come from the loaded data object.
                        if (!int.TryParse(dirFilesEnviando.GetFiles()[0].Name.Split(';')[2], out var tipoDte)
                             || !long.TryParse(dirFilesEnviando.GetFiles()[0].Name.Split(';')[3], out var folio))
                        {
                            //no fue posible obtener el 'tipo de dte' o el 'número de folio' desde el nombre del archivo.
                            var destPathAlm = Path.Combine(_pathAlmacen, "Error2;" + DateTime.Now.ToString("dd") + ";"
                                                     + DateTime.Now.ToString("MM") + ";"
                                                     + DateTime.Now.ToString("yy") + ";"
                                                     + DateTime.Now.ToString("HH") + ";"
                                                     + DateTime.Now.ToString("mm") + ";" + Path.GetFileName(file1.LocalPath));
                            File.Move(file1.LocalPath, destPathAlm);
                            throw new Exception($"El archivo {Path.GetFileName(file1.LocalPath)} no pudo ser leido. Se ha movido al almacen.");
                        }

                        if (Status == enumStatus.STOPPED)
                            throw new Exception("Detenido por el usuario.");

                        var error = "";
                        
                        // On success the file's encrypted master key and connection (A and B) are
                        // recorded, so UpdateVenDte starts polling that database. A key already
                        // present keeps its first connection.
                        if (CargarDto(file1, ref offlineDataDto, out error))
                            UpdateDictionaryConnectionsMasterDb(ref _dictMastersConnections, offlineDataDto.A, offlineDataDto.B);
                        else
                        {
                            // Error3 means the file could not be turned into a data object; error
                            // carries the handler's or the exception's message.
                            var destPathAlm = Path.Combine(_pathAlmacen, "Error3;" + DateTime.Now.ToString("dd") + ";"
                                                     + DateTime.Now.ToString("MM") + ";"
                                                     + DateTime.Now.ToString("yy") + ";"
                                                     + DateTime.Now.ToString("HH") + ";"
                                                     + DateTime.Now.ToString("mm") + ";" + Path.GetFileName(file1.LocalPath));
                            File.Move(file1.LocalPath, destPathAlm);
                            throw new Exception($"El archivo {Path.GetFileName(file1.LocalPath)} no pudo ser leido. Se ha movido al almacen. Error:{error}");
                        }

                        if (Status == enumStatus.STOPPED)
                            throw new Exception("Detenido por el usuario.");

                        // PathDte names the XML that the upload reads. If it is gone, the file is
                        // archived as Error4 and the rejection is reported to the file's master
                        // database.
                        if (!File.Exists(offlineDataDto.PathDte))
                        {
                            var destPathAlm = Path.Combine(_pathAlmacen, "Error4;" + DateTime.Now.ToString("dd") + ";"
                                                     + DateTime.Now.ToString("MM") + ";"
                                                     + DateTime.Now.ToString("yy") + ";"
                                                     + DateTime.Now.ToString("HH") + ";"
                                                     + DateTime.Now.ToString("mm") + ";" + Path.GetFileName(file1.LocalPath));
                            File.Move(file1.LocalPath, destPathAlm);

                            // Retries every 10 seconds on SQL errors until it gets an answer or
                            // the service stops, so the pass can wait here.
                            NotificarRechazoVenDte(offlineDataDto);

                            throw new Exception($"El xml dte no pudo ser encontrado. El archivo {file1.LocalPath} se ha móvido al almacen.");
                        }

                        if (Status == enumStatus.STOPPED)
                            throw new Exception("Detenido por el usuario.");

                        // This call also retries on SQL errors, so a database outage keeps the
                        // file in EnProceso until the database answers. A stop during the wait
                        // returns false and archives the file as Error5.
                        if (GuardarDteHaciaGlobal(offlineDataDto, _globalConnection))
                        {
                            var destPathAlm = Path.Combine(_pathAlmacen, "Ok;" + DateTime.Now.ToString("dd") + ";"
                                                     + DateTime.Now.ToString("MM") + ";"
                                                     + DateTime.Now.ToString("yy") + ";"
                                                     + DateTime.Now.ToString("HH") + ";"
                                                     + DateTime.Now.ToString("mm") + ";" + Path.GetFileName(file1.LocalPath));
                            File.Move(file1.LocalPath, destPathAlm);

                            Helper.Elog($"Ok. se introdujo correctamente el DTE {offlineDataDto.TipoDte}-{offlineDataDto.Folio}.", false);
                        }
                        else
                        {
                            // Error5 also covers a scalar other than 1 and any non-SQL failure,
                            // such as an unreadable XML file.
                            var destPathAlm = Path.Combine(_pathAlmacen, "Error5;" + DateTime.Now.ToString("dd") + ";"
                                                     + DateTime.Now.ToString("MM") + ";"
                                                     + DateTime.Now.ToString("yy") + ";"
                                                     + DateTime.Now.ToString("HH") + ";"
                                                     + DateTime.Now.ToString("mm") + ";" + Path.GetFileName(file1.LocalPath));
                            File.Move(file1.LocalPath, destPathAlm);
                            throw new Exception($"El xml dte no pudo ser guardado en BD. El archivo {file1.LocalPath} se ha móvido al almacen.");
                        }

                        if (Status == enumStatus.STOPPED)
                            throw new Exception("Detenido por el usuario.");
                    }
                    else if (dirFilesPendientes.GetFiles().Length != 0)
                    {
                        if (Status == enumStatus.STOPPED)
                            throw new Exception("Detenido por el usuario.");

                        // Moving the first pending file into EnProceso is all this pass does; the
                        // file is processed on the next pass, about 500 ms later.
                        var file2 = new Uri(dirFilesPendientes.GetFiles()[0].FullName);
                        var destPathEnv = Path.Combine(_pathEnProcesoEnvio, Path.GetFileName(file2.LocalPath));
                        File.Move(file2.LocalPath, destPathEnv);

                        Helper.Elog("Se envió archivo " + Path.GetFileName(file2.LocalPath) + " a la carpeta EnProcesoEnvio.", false);
                    }
                }
                catch (Exception ex)
                {
                    // Handles both real failures and the deliberate throws above; only the message
                    // is logged.
                    Helper.Elog("Error. " + ex.Message, false);
                }
                finally
                {
                    _pasadaEnCurso = false;
                    // Pause between passes. With both folders empty, the loop keeps polling them
                    // at this rate.
                    Thread.Sleep(500); //damos un pequeño tiempo de enfriamiento a proceso...
                }
            }
        }

        /// <summary>
        /// Serves one client at a time on the pipe "ElraRaServer". Each connection reads one
        /// command line, writes at most one reply line, then disconnects. REPORTE, INICIAR, DETENER
        /// and the log reset get no reply.
        /// </summary>
        private void PipeServer()
        {
            while (true)
            {
                try
                {
                    // A new single-instance server is created for each connection, so clients are
                    // served strictly one after another and a second client waits until this one
                    // is disconnected.
                    var pipeServer = new NamedPipeServerStream("ElraRaServer", PipeDirection.InOut);
                    pipeServer.WaitForConnection();

                    var ss = new StreamReader(pipeServer);
                    var sw = new StreamWriter(pipeServer);
                    // AutoFlush sends each reply line at once, before Disconnect drops the pipe.
                    sw.AutoFlush = true;
                    // Blocks until the client sends a line or closes its end.
                    var msj = ss.ReadLine();
                    var isOk = false;

                    // isOk only records whether a non-empty command arrived; an empty line gets
                    // the error reply at the bottom.
                    if (msj != null && msj.Length > 0)
                        isOk = true;

                    // Commands are matched exactly and case-sensitively, and an unknown non-empty
                    // command gets no reply.
                    if (msj.Equals("ESTADO"))
                    {
                        sw.WriteLine(ObtenerEstado());
                    }
                    else if (msj.Equals("REPORTE"))
                    {
                        // Invoke moves report creation onto the UI thread, where the window has to
                        // be created.
                        Invoke(_actionShowReport);
                    }
                    else if (msj.Equals("INICIAR"))
                    {
                        StartServiceUpdateGlobalBd();
                    }
                    else if (msj.Equals("DETENER"))
                    {
                        StopServiceUpdateGlobalBd();
                    }
                    else if (msj.Equals("REINICIAR_LOG_CONEXIONES_MAESTRAS"))
                    {
                        RestoreLogConnectionsMasterDb();
                    }
                    else if (msj.Equals("ESTADO_DTE_EN_PROCESO"))
                    {
                        // Replies "true" once CensusDteInProccess has flagged the current document
                        // as in process for over a day.
                        if (documentInProccess.Equals(0))
                            sw.WriteLine("false");
                        else
                            sw.WriteLine("true");
                    }

                    if (!isOk)
                        sw.WriteLine("Error tiempo de espera superado.");

                    // Disconnect and Close release this instance so the next iteration can create
                    // a new one under the same name.
                    pipeServer.Disconnect();
                    pipeServer.Close();
                }
                catch (Exception ex)
                {
                    // A failure is logged, and the loop goes straight back to waiting for the next
                    // client.
                    Helper.Elog("Error. " + ex.Message, false);
                }
            }
        }

        /// <summary>
        /// Runs every 10 seconds whatever Status is, because it is started once in Load. It
        /// compares the document in EnProceso with the "tipo;folio;timestamp" record in
        /// InProccessFile.peldarex. That record marks when the current document was first seen. The
        /// four cases below cover absent or present record against absent or present document.
        /// </summary>
        private void CensusDteInProccess()
        {
            while (true)
            {
                try
                {
                    string contenidoArchivo = "";
                    string[] partesArchivo = new string[0];
                    int tipoDteDelLog = 0;
                    long folioDelLog = 0;
                    DateTime fechaDelLog = DateTime.MinValue;
                    int tipoDte = 0;
                    long folio = 0;

                    // With no record file the content stays empty and splits into one part, which
                    // counts as no record.
                    if (File.Exists(_pathLogCurrentProccessFile))
                        contenidoArchivo = File.ReadAllText(_pathLogCurrentProccessFile);

                    partesArchivo = contenidoArchivo.Split(';');

                    // Only a three-part record is read. Parse failures leave the zero and MinValue
                    // defaults, which the cases below treat as no record.
                    if (partesArchivo.Length == 3)
                    {
                        int.TryParse(partesArchivo[0], out tipoDteDelLog);
                        long.TryParse(partesArchivo[1], out folioDelLog);
                        DateTime.TryParse(partesArchivo[2], out fechaDelLog);
                    }

                    var dirFilesEnviando = new DirectoryInfo(_pathEnProcesoEnvio);

                    // An empty EnProceso leaves tipoDte at 0, which means no document.
                    if (dirFilesEnviando.GetFiles().Length != 0)
                    {
                        // A malformed name skips the whole check. Continue still runs the finally,
                        // so the 10-second wait applies.
                        if (dirFilesEnviando.GetFiles()[0].Name.Split(';').Length < 4)
                            continue;

                        if (!int.TryParse(dirFilesEnviando.GetFiles()[0].Name.Split(';')[2], out tipoDte) ||
                             !long.TryParse(dirFilesEnviando.GetFiles()[0].Name.Split(';')[3], out folio))
                            continue;
                    }

                    // No record and no document: nothing to track.
                    if (fechaDelLog.Equals(DateTime.MinValue) && tipoDte.Equals(0))
                    {
                        documentInProccess = 0;
                        continue;
                    }

                    // A document with no record starts its clock now. The timestamp is written in
                    // DateTime's current-culture format, which TryParse reads back under the same
                    // culture.
                    if (fechaDelLog.Equals(DateTime.MinValue) && tipoDte > 0)
                    {
                        documentInProccess = 0;
                        File.WriteAllText(_pathLogCurrentProccessFile, $"{tipoDte};{folio};{DateTime.Now}");
                        continue;
                    }

                    // A record but no document means the document has left EnProceso, so the
                    // record is cleared and the alert reset.
                    if (!fechaDelLog.Equals(DateTime.MinValue) && tipoDte.Equals(0))
                    {
                        documentInProccess = 0;
                        File.WriteAllText(_pathLogCurrentProccessFile, "");
                        continue;
                    }

                    if (!fechaDelLog.Equals(DateTime.MinValue) && tipoDte > 0)
                    {

                        // The same document as recorded: its start time is compared with now.
                        if (tipoDte.Equals(tipoDteDelLog) && folio.Equals(folioDelLog))
                        {
                            // Arms the alert once the record is more than a day old, storing
                            // today's day of month.
                            if (fechaDelLog.AddDays(1) < DateTime.Now && documentInProccess == 0)
                            {
                                documentInProccess = DateTime.Now.Day;
                            }

                            // Fires while the stored value equals today's day, then increments it.
                            // Armed on day 5, it notifies and becomes 6; on day 6 it notifies
                            // again and becomes 7, so one balloon appears per day while the
                            // document stays.
                            if (documentInProccess == DateTime.Now.Day)
                            {
                                documentInProccess++;
                                NotifyByPushMessage("Han pasado 24 horas sin poder realizar envio(s) de DTE al SII.");
                            }
                        }
                        else
                        {
                            // A different document has taken its place, so the clock restarts and
                            // the alert is cleared.
                            File.WriteAllText(_pathLogCurrentProccessFile, $"{tipoDte};{folio};{DateTime.Now}");
                            documentInProccess = 0;
                        }
                    }
                }
                catch (Exception ex)
                {
                    // Errors here go only to the debugger output, not to the log.
                    Debug.WriteLine(ex.Message);
                }
                finally
                {
                    // Also runs after every continue, so checks are at least 10 seconds apart.
                    Thread.Sleep(TimeSpan.FromSeconds(10));
                }
            }
        }

        private void UpdateVenDte()
        {
            // There is no pause between sweeps; only the 10-minute per-key check limits how often
            // each database is queried.
            while (Status != enumStatus.STOPPED)
            {
                // The count is taken once per sweep, and entries are read by position with
                // ElementAt.
                int c = _dictMastersConnections.Count();

                for (int i = 0; i <= (c - 1); i++)
                {
                    try
                    {
                        var item = _dictMastersConnections.ElementAt(i);

                        // A key last updated at minute 0 is skipped until after minute 10.
                        if (_dictLastUpdateVenDte.ContainsKey(item.Key) && _dictLastUpdateVenDte[item.Key].AddMinutes(10) >= DateTime.Now)
                            continue;

                        // Blocks, retrying every 10 seconds on SQL errors, until the query answers
                        // or the service stops.
                        var isOk = ActualizarEstadosVenDte(item.Key, item.Value);

                        if (isOk)
                        {
                            if (_dictLastUpdateVenDte.ContainsKey(item.Key))
                            {
                                _dictLastUpdateVenDte[item.Key] = DateTime.Now;
                            }
                            else
                            {
                                _dictLastUpdateVenDte.Add(item.Key, DateTime.Now);
                            }
                        }
                    }
                    catch (Exception ex)
                    {
                        // A failure for one key is logged, and the sweep moves on to the next key.
                        Helper.Elog("Error. " + ex.Message, false);
                    }
                }
            }
        }
        #endregion

        #region METODOS_SIMPLES___________________________________________________________________________________________
        /// <summary>
        /// Runs the status-update query against one master database; both arguments arrive
        /// encrypted. Returns true when the scalar it gets back equals the int 1.
        /// </summary>
        private bool ActualizarEstadosVenDte(string cypherRut, string cypherMasterDbConnection)
        {
            bool isOk = false;
            // The decrypted key is built into the SQL text by Queries rather than passed as a
            // parameter.
            var sql = Queries.ActualizarEstadoVenDte(Encrypter.Descifrar(cypherRut));
            var isAbleToBreak = false;

            // Same retry pattern as the two methods below. A SqlException waits 10 seconds and
            // tries again on a new connection, any other exception ends with false, and a stop
            // ends the loop after the current attempt.
            do
            {
                using (var connection1 = new SqlConnection(Encrypter.Descifrar(cypherMasterDbConnection)))
                {
                    try
                    {
                        connection1.Open();
                        var command = new SqlCommand(sql, connection1);
                        command.CommandType = CommandType.Text;

                        object respuestaComando = command.ExecuteScalar();
                        // A scalar that doesn't parse as an int leaves isAbleToBreak false, so the
                        // query is sent again. A null scalar throws on ToString, which ends the
                        // loop with false.
                        if (int.TryParse(respuestaComando.ToString(), out int respuestaBD))
                        {
                            isOk = respuestaComando.Equals(1);
                            isAbleToBreak = true;
                        }
                    }
                    catch (Exception ex)
                    {
                        if (ex is SqlException)
                            Thread.Sleep(TimeSpan.FromSeconds(10));
                        else
                            isAbleToBreak = true;
                    }
                }
            } while (!(isAbleToBreak || Status == enumStatus.STOPPED));

            // False after a non-SQL error, after a stop, or when the scalar was not 1.
            return isOk;
        }

        /// <summary>
        /// Reports a document whose XML is missing to the master database named by the file's
        /// encrypted connection B.
        /// </summary>
        private bool NotificarRechazoVenDte(OfflineDataDto offlineDataDto)
        {
            bool isOk = false;
            int tipoDteDelArchivoPendiente = offlineDataDto.TipoDte;
            var sql = Queries.NotificarRechazoVenDte(tipoDteDelArchivoPendiente.ToString(), offlineDataDto.Folio);
            var isAbleToBreak = false;

            do
            {
                using (var connection1 = new SqlConnection(Encrypter.Descifrar(offlineDataDto.B)))
                {

                    try
                    {
                        connection1.Open();
                        var command = new SqlCommand(sql, connection1);
                        command.CommandType = CommandType.Text;

                        // ExecuteNonQuery returns the count of affected rows, so isOk is true only
                        // when exactly one row changed.
                        object respuestaComando = command.ExecuteNonQuery();

                        if (int.TryParse(respuestaComando.ToString(), out int respuestaBD))
                        {
                            isOk = respuestaComando.Equals(1);
                            isAbleToBreak = true;
                        }
                    }
                    catch (Exception ex)
                    {
                        if (ex is SqlException)
                            Thread.Sleep(TimeSpan.FromSeconds(10));
                        else
                            isAbleToBreak = true;
                    }
                }
            } while (!(isAbleToBreak || Status == enumStatus.STOPPED));

            return isOk;
        }

        /// <summary>
        /// Sends the document to the global database with the parameters below, using SQL built
        /// from the decrypted key A. Returns true when the scalar equals the int 1.
        /// </summary>
        private bool GuardarDteHaciaGlobal(OfflineDataDto offlineDataDto, string cadenaConexionGlobal)
        {
            bool isOk = false;

            var sql = Queries.GuardarDteHaciaGlobal(Encrypter.Descifrar(offlineDataDto.A));
            var isAbleToBreak = false;

            do
            {
                // Uses the plain connection string in _globalConnection, unlike the master
                // database calls, which decrypt theirs.
                using (var connection1 = new SqlConnection(cadenaConexionGlobal))
                {
                    try
                    {
                        connection1.Open();
                        var command = new SqlCommand(sql, connection1);
                        command.CommandType = CommandType.Text;

                        command.Parameters.Add(new SqlParameter("@tipo_sii", offlineDataDto.TipoDte));
                        command.Parameters.Add(new SqlParameter("@numdoc", offlineDataDto.Folio));
                        // Every document is sent with state 1 and track id "-1".
                        command.Parameters.Add(new SqlParameter("@estado_sii", 1));
                        // The whole XML file is read into memory on each attempt. A read failure
                        // is not a SqlException, so it ends the loop with false.
                        command.Parameters.Add(new SqlParameter("@dte_xml", File.ReadAllBytes(offlineDataDto.PathDte)));
                        command.Parameters.Add(new SqlParameter("@trackid", "-1"));
                        command.Parameters.Add(new SqlParameter("@dte_hash", offlineDataDto.Hash));
                        command.Parameters.Add(new SqlParameter("@correo_com", offlineDataDto.CorreoComercial));
                        command.Parameters.Add(new SqlParameter("@fecha_emision", offlineDataDto.FechaEmision));
                        command.Parameters.Add(new SqlParameter("@nombre_formato_impresion", offlineDataDto.NombreFormato));

                        object respuestaComando = command.ExecuteScalar();
                        if (int.TryParse(respuestaComando.ToString(), out int respuestaBD))
                        {
                            isOk = respuestaComando.Equals(1);
                            isAbleToBreak = true;
                        }
                    }
                    catch (Exception ex)
                    {
                        if (ex is SqlException)
                            Thread.Sleep(TimeSpan.FromSeconds(10));
                        else
                            isAbleToBreak = true;
                    }
                }
            } while (!(isAbleToBreak || Status == enumStatus.STOPPED));

            return isOk;
        }

        /// <summary>
        /// Transforma el contenido de archivo en objeto de tipo <see cref="OfflineDataDto"/>
        /// </summary>
        /// <param name="uri"></param>
        /// <param name="offlineDataDto"></param>
        /// <param name="error"></param>
        /// <returns></returns>
        private bool CargarDto(Uri uri, ref OfflineDataDto offlineDataDto, out string error)
        {
            bool isOk = false;

            try
            {
                // Parsing is done by OfflineDataHandler, and a null result, with its error text,
                // counts as failure.
                offlineDataDto = OfflineDataHandler.GetOfflineDataDto(uri, out error);
                if (offlineDataDto != null)
                    isOk = true;
            }
            catch (Exception ex)
            {
                // On an exception offlineDataDto keeps the caller's value, which UpdateDteGlobal
                // passes as null.
                error = ex.Message;
            }

            return isOk;
        }

        private void NotifyByPushMessage(string msg)
        {
            // Requests the balloon for 4000 ms under the title ElraRa.
            notifyIcon1.ShowBalloonTip(4000, "ElraRa", msg, ToolTipIcon.Info);
        }

        /// <summary>
        /// Builds the report table from the 20 archived files with the latest access time, newest
        /// first.
        /// </summary>
        private object ObtenerUlimosEnvios()
        {
            string str = "ESTADO      TIPO      FOLIO      FECHA\r\n";

            var dirAlmacen = new DirectoryInfo(_pathAlmacen);
            foreach (var info in dirAlmacen.GetFiles()
              .OrderByDescending(p => p.LastAccessTime)
              .Take(20).ToArray())
            {
                // Names that don't follow the archive layout throw here and are left out of the
                // table.
                try
                {
                    // Archived names are status;dd;MM;yy;HH;mm; followed by the original name, so
                    // the original type and folio at 2 and 3 sit at 8 and 9.
                    // "Ok;dd;MM;yy;HH;mm;a;b;33;1234" gives 33 and 1234.
                    string estado = info.Name.Split(';')[0];
                    int.TryParse(info.Name.Split(';')[8], out int tipoDte);
                    long.TryParse(info.Name.Split(';')[9], out long folio);
                    // Rebuilds the archive time from indexes 1 to 5. The two-digit year is passed
                    // as the year value and printed again with yy.
                    DateTime dateTime = new DateTime(int.Parse(info.Name.Split(';')[3]), int.Parse(info.Name.Split(';')[2]),
                        int.Parse(info.Name.Split(';')[1]), int.Parse(info.Name.Split(';')[4]), int.Parse(info.Name.Split(';')[5]), 0);
                    str = str + "   " + estado.PadRight(12) + tipoDte.ToString().PadRight(10) +
                        folio.ToString().PadRight(11) + dateTime.ToString("dd-MM-yy HH:mm") + "\r\n";
                }
                catch
                {
                }
            }
            return str;
        }

        /// <summary>
        /// Returns "Tipo: X Folio: Y" for the first file in EnProceso, or "0" when the folder is
        /// empty or the name doesn't parse.
        /// </summary>
        private string ObtenerDteEnProceso()
        {
            string respuesta = "0";
            var dirEnProceso = new DirectoryInfo(_pathEnProcesoEnvio);
            if (dirEnProceso.GetFiles().Length != 0
            && int.TryParse(dirEnProceso.GetFiles()[0].Name.Split(';')[2], out int tipoDte)
            && long.TryParse(dirEnProceso.GetFiles()[0].Name.Split(';')[3], out long folio))
            {
                try
                {
                    respuesta = string.Format("Tipo: {0} " + "Folio: {1}", tipoDte, folio);
                }
                catch
                {
                }
            }

            return respuesta;
        }

        private string ObtenerCantDtePorEnviar()
        {
            var dirPendientes = new DirectoryInfo(_pathPendiente);
            // Number of files waiting in Pendientes, as text for the report.
            return dirPendientes.GetFiles().Length.ToString();
        }

        /// <summary>
        /// Label for the current Status; both enum values are covered.
        /// </summary>
        private string ObtenerEstado()
        {
            var msj = "";

            if (Status == enumStatus.IN_EXECUTION)
            {
                msj = "En ejecución";
            }
            else if (Status == enumStatus.STOPPED)
            {
                msj = "Detenido";
            }

            return msj;
        }

        private void ShowReport()
        {
            // The window comes from Reporte with FuncGetReport as its text source. It is
            // refreshed, shown, and then brought up with SW_SHOWNORMAL (1).
            var frm = Reporte.ObtenerFrmReporteVentana(FuncGetReport);
            frm.Actualizar();
            frm.Show();
            ShowWindowAsync(new HandleRef(null, frm.Handle), 1);
        }

        /// <summary>
        /// Overwrites the saved master connections with an empty set. The in-memory dictionary is
        /// untouched, so a later stop or new key writes its entries back.
        /// </summary>
        private void RestoreLogConnectionsMasterDb() => MasterConnectionsHandler.SaveAllLogConnections(_pathLogConnectionsMasterDb, new Dictionary<string, string>());

        /// <summary>
        /// The parameter shadows the field of the same name, and UpdateDteGlobal passes the field
        /// itself.
        /// </summary>
        private void UpdateDictionaryConnectionsMasterDb(
                                                         ref Dictionary<string, string> _dictMastersConnections, string cypherRut, string cypherConnection)
        {
            // The first connection seen for a key wins, and each new key rewrites the whole saved
            // file.
            if (!_dictMastersConnections.ContainsKey(cypherRut))
            {
                _dictMastersConnections.Add(cypherRut, cypherConnection);
                MasterConnectionsHandler.SaveAllLogConnections(_pathLogConnectionsMasterDb, _dictMastersConnections);
            }
        }
        #endregion

        #region EVENTOS___________________________________________________________________________________________________
        public FrmMenuPrincipal()
        {
            InitializeComponent();
            // The designer makes the tray icon visible; it stays hidden until the first worker
            // pass hides the form.
            notifyIcon1.Visible = false;
        }

        protected override void WndProc(ref Message m)
        {
            if (m.Msg == WM_QUERYENDSESSION) //forma de detectar si fue el usuario quien quizo cerrar la app o fue el S.O.
                systemShutdown = true;

            // Passing every message on keeps the normal window and shutdown handling.
            base.WndProc(ref m);
        }
        private void FrmMenuPrincipal_Load(object sender, EventArgs e)
        {
            //crear carpetas.
            Directory.CreateDirectory(_pathPendiente);
            // CreateDirectory does nothing for folders that already exist.
            Directory.CreateDirectory(_pathEnProcesoEnvio);
            Directory.CreateDirectory(_pathAlmacen);
            Directory.CreateDirectory(_pathLog);

            // The report text is rebuilt on each call. Item 4 shows only the first entry's time,
            // or the default DateTime when no update has succeeded yet.
            FuncGetReport = delegate
            {
                var reporteVentana =
                    $@"
1. ESTADO ACTUAL:           {ObtenerEstado()} 

2. CANT. DTEs POR ENVIAR:   {ObtenerCantDtePorEnviar()} 

3. DTE EN PROCESO DE ENVIO: {ObtenerDteEnProceso()}

4. ULTIMA ACTUALIZACIÓN VENDTE: {_dictLastUpdateVenDte?.FirstOrDefault().Value.ToString("dd-MM-yy hh:mm tt") ?? null}

5. ULTIMOS ENVIADOS:

   {ObtenerUlimosEnvios()} 
";
                return reporteVentana;
            };

            //crear funciones para task.
            _actionHideForm = delegate
            {
                Hide();
                notifyIcon1.Visible = true;
            };

            _actionShowReport = delegate
            {
                ShowReport();
            };

            // Tasks are created unstarted. The pipe server and census run for the life of the
            // process, while the upload and status-update tasks follow Status.
            _taskUpdateDteBdGlobal = new Task(() => UpdateDteGlobal());
            _taskPipeServer = new Task(() => PipeServer());
            _taskUpdateVenDte = new Task(() => UpdateVenDte());
            _taskCensusDteInProccess = new Task(() => CensusDteInProccess());

            //iniciar servicios.
            _taskPipeServer.Start();
            _taskCensusDteInProccess.Start();

            // The service starts on every launch.
            StartServiceUpdateGlobalBd();
        }

        private void FrmMenuPrincipal_FormClosing(object sender, FormClosingEventArgs e)
        {
            // An OS session end closes without prompting and without running
            // StopServiceUpdateGlobalBd.
            if (systemShutdown)
                return;

            var mensaje = "Si cierra esta aplicación sus archivos DTE no se enviarán al SII correctamente. ¿Deseas continuar y cerrar aplicación ElraRa?";
            var buttons = MessageBoxButtons.YesNo;
            var focussedButton = MessageBoxDefaultButton.Button2;
            var icon = MessageBoxIcon.Exclamation;

            DialogResult dialog = MessageBox.Show(mensaje, "ElraRa", buttons, icon, focussedButton);
            if (dialog == DialogResult.Yes)
            {
                // Sets STOPPED and saves the connections before the form closes; it also shows its
                // own message box.
                StopServiceUpdateGlobalBd();
            }
            else
            {
                //para evitar que la aplicacion se cierre, cancelo evento.
                e.Cancel = true;
            }
        }

        public void StartServiceUpdateGlobalBd()
        {
            // A start while already running does nothing.
            if (Status == enumStatus.IN_EXECUTION)
                return;

            Status = enumStatus.IN_EXECUTION;

            // Reloads from disk, replacing the in-memory dictionary.
            _dictMastersConnections = MasterConnectionsHandler.GetAllLogConnections(_pathLogConnectionsMasterDb);

            //revisamos el status del task principal
            if (_taskUpdateDteBdGlobal.IsCanceled || _taskUpdateDteBdGlobal.IsCompleted)
            {
                // A finished Task can't be restarted, so a new one is built.
                _taskUpdateDteBdGlobal.Dispose();
                _taskUpdateDteBdGlobal = new Task(() => UpdateDteGlobal());
            }

            if (_taskUpdateVenDte.IsCanceled || _taskUpdateVenDte.IsCompleted)
            {
                _taskUpdateVenDte.Dispose();
                _taskUpdateVenDte = new Task(() => UpdateVenDte());
            }

            // Only tasks still in Created are started, so a task still running from before a stop
            // is left alone.
            if (_taskUpdateDteBdGlobal.Status == TaskStatus.Created)
                _taskUpdateDteBdGlobal.Start();
            if (_taskUpdateVenDte.Status == TaskStatus.Created)
                _taskUpdateVenDte.Start();
            //notificamos por 'push message'
            NotifyByPushMessage("ElraRa. Servicio iniciado.");
        }

        public void StopServiceUpdateGlobalBd()
        {
            // The loops see STOPPED at their next check, and the retry loops exit after their
            // current attempt.
            Status = enumStatus.STOPPED;
            // Saves connections learned since the last save.
            MasterConnectionsHandler.SaveAllLogConnections(_pathLogConnectionsMasterDb, _dictMastersConnections);

            // The box is modal, so the calling thread waits until it is dismissed, including when
            // the stop came through the pipe.
            MessageBox.Show("ElraRa. Servicio detenido.", "ElraRa", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
        }

        private void MenuStrip1_ItemClicked(object sender, ToolStripItemClickedEventArgs e)
        {
            // Clicked items are matched by Name.
            if (e.ClickedItem.Name.Equals(btnEstado.Name))
            {
                ShowReport();
                return;
            }

            if (e.ClickedItem.Name.Equals(btnIniciarDetener.Name))
            {
                // The label, kept in step by the Status setter, decides the action.
                if (btnIniciarDetener.Text.Equals(_iniciar))
                {
                    StartServiceUpdateGlobalBd();
                }
                else if (btnIniciarDetener.Text.Equals(_detener))
                {
                    StopServiceUpdateGlobalBd();
                }

                return;
            }

            if (e.ClickedItem.Name.Equals(btnCerrar.Name))
            {
                // Close goes through FrmMenuPrincipal_FormClosing and its confirmation.
                Close();
                return;
            }

            if (e.ClickedItem.Name.Equals(btnVersion.Name))
            {
                MessageBox.Show(GetAppVersion());

                return;
            }
        }
        #endregion

        #region PROPIDADES_PARA_SOPORTE_FORM________________________________________________
        /// <summary>
        /// Set in Load and handed to the report window as its text source.
        /// </summary>
        public Func<string> FuncGetReport;
        private static string _pathOffline = Environment.GetEnvironmentVariable("DTE_OFFLINE_CARPETA") ?? @"C:\PeldarexDTE\Offline"; //carpeta raíz, o la de la variable de entorno.
        /// <summary>
        /// All working folders are built under _pathOffline when the form is constructed.
        /// </summary>
        private string _pathPendiente = Path.Combine(_pathOffline, "0_Pendientes"); //carpeta de pendientes de envio 
        private string _pathEnProcesoEnvio = Path.Combine(_pathOffline, "1_EnProceso"); //carpeta en proceso de envio 
        private string _pathAlmacen = Path.Combine(_pathOffline, "3_Almacen");
        private string _pathLog = Path.Combine(_pathOffline, "Log");//carpeta defecto para guardar archivo log de ejecución.
        private Action _actionHideForm;
        private Action _actionShowReport;
        /// <summary>
        /// Saved master connections, read by GetAllLogConnections and written by
        /// SaveAllLogConnections.
        /// </summary>
        private string _pathLogConnectionsMasterDb = Path.Combine(_pathOffline, "Log", "configA.peldarex");
        /// <summary>
        /// Holds the tipo;folio;timestamp record used by CensusDteInProccess.
        /// </summary>
        private string _pathLogCurrentProccessFile = Path.Combine(_pathOffline, "Log", "InProccessFile.peldarex");
        /// <summary>
        /// Built by Helper for the database facturas, on the server from DTE_OFFLINE_SERVIDOR when
        /// that is set, otherwise on a fixed default server.
        /// </summary>
        private string _globalConnection = Helper.ConstruirCadenaConexion("YOUR_DB_PASSWORD", Environment.GetEnvironmentVariable("DTE_OFFLINE_SERVIDOR") ?? "sql.example,5001", "facturas", "sa");

        private string GetAppVersion()
        {
            // ProductVersion comes from the assembly the form belongs to.
            return ProductVersion;
        }
        #endregion

        #region CODIGO_IMPORTADO_DEL_FORMDESIGNER_CARGADO_DE_MANERA_IMPLICITA_POR_EL_IDE

        /// <summary>
        /// Win32 ShowWindowAsync, used by ShowReport to bring the report window up.
        /// </summary>
        [DllImport("user32.dll")]
        public static extern bool ShowWindowAsync(HandleRef hWnd, int nCmdShow);
        #endregion
    }
}
