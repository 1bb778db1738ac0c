using System;
using System.Diagnostics;
using System.IO.Ports;
using System.Threading;
using System.Threading.Tasks;
using PosTbkCs.Defaults;
using PosTbkCs.Defaults.Exceptions;
using PosTbkCs.Defaults.Identities;

namespace PosTbkCs
{
    public class PosTbk : SerialPort
    {   
        /// <summary>
        ///  Campo privado que tiene la última respuesta del Pos Trnasbank.
        /// </summary>
        protected string _currentResponse;

        /// <summary>
        ///  Campo privado que tiene el tipo de equipo Pos que estamos usando (Integrado ó Autoservicio).
        /// </summary>
        protected Enums.TipoEquipoTbk TipoEquipoTbk;

        /// <summary>
        ///  Evento disparado cuando tenemos una respuesta nueva del Pos Trnasbank. Ej: confirme monto, opere tarjeta.
        /// </summary>
        public event EventHandler<TbkResponseEventArgs> ResponseChange;
        
        /// <summary>
        /// Permite saber si se ha podido abrir el puerto.
        /// </summary>
        /// <returns>true si el puerto no está abierto. false si fue posible abrir el puerto.</returns>
        protected bool CantWrite() => this == null || !IsOpen;

        /// <summary>
        /// Permite leer la propiedad CurrentResponse desde cualquier extremo.
        /// También cuando se actualiza la ripiedad CurrentResponse se actualiza el campo
        /// _currentResponse y se dispara el evento ResponseChange.
        /// </summary>
        protected string CurrentResponse
        {
            get { return _currentResponse; }
            set
            {
                _currentResponse = value;
                if (_currentResponse.Length >= 1)
                {
                    ResponseChange?.Invoke(this, new TbkResponseEventArgs(_currentResponse));
                }
            }
        }

        /// <summary>
        /// Parametrización del puerto serial.
        /// </summary>
        /// <param name="portName">COMX - X es el número del puerto (Por defecto se deja COM1)</param>
        /// <param name="timeOut">Tiempo de respuesta, tiene un valor por defecto</param>
        /// <param name="tipoEquipoTbk"></param>
        public PosTbk(string portName, Enums.TipoEquipoTbk tipoEquipoTbk,
            int timeOut = Consts.TimeOut)
        {
            TipoEquipoTbk = tipoEquipoTbk;
            ReadTimeout = timeOut;
            BaudRate = (int) (tipoEquipoTbk == Enums.TipoEquipoTbk.PosIntegrado
                ? Enums.BaudRate.PosIntegrado
                : Enums.BaudRate.PosAutoServicio);
            DataBits = 8;
            Parity = Parity.None;
            StopBits = StopBits.One;
            Handshake = Handshake.None;
            ReadBufferSize = 8192;
            PortName = portName;
        }
        
        /// <summary>
        /// Conecta.
        /// </summary>
        /// <returns>true si se pudo establecer conexión.</returns>
        private bool Connect()
        {
            bool result = false;
            try
            {
                if (IsOpen)
                {
                    DiscardInBuffer();
                    DiscardOutBuffer();
                    Close();
                }

                Open();
                if (IsOpen) result = true;
            }
            catch (Exception ex)
            {
                Close();
                Debug.WriteLine("Error al intentar conectar al puerto " + PortName + ". " + ex.Message + ".");
                throw new TransbankConnectionErrorException("El equipo está desconectado o el puerto configurado no es el correcto ó el dispositivo esta ocupado.");
            }
            return result;
        }
        
        /// <summary>
        /// Conecta.
        /// </summary>
        /// /// <returns>true si se pudo establecer conexión.</returns>
        private bool TryConnect()
        {
            bool result = false;
            try
            {
                if (IsOpen)
                {
                    DiscardInBuffer();
                    DiscardOutBuffer();
                    Close();
                }

                Open();
                if (IsOpen) result = true;
            }
            catch (Exception ex)
            {
                if (IsOpen) Close();
                Debug.WriteLine("Error al intentar conectar al puerto " + PortName + ". " + ex.Message + ".");
            }
            return result;
        }

        /// <summary>
        /// Función de venta.
        /// </summary>
        /// <param name="cancellationToken">Token de cancelación.</param>
        /// <param name="amount">Cantidad.</param>
        /// <param name="idLocalSale">Id de la venta. Por defecto 0.</param>
        /// <param name="returnVoucher">Retorna voucher en la respuesta. Por defecto false.</param>
        /// <param name="returnIntermediateMsg">Retorna mensajes intermedios en las respuestas. Por defecto true.</param>
        public async Task Sale(CancellationToken cancellationToken, decimal amount, string idLocalSale = "0", bool returnVoucher = false, bool returnIntermediateMsg = true)
        {
            Connect();
            DiscardInBuffer();
            DiscardOutBuffer();
            CurrentResponse = "\u00020900|103|"; // Respuestas especiales
            if(TipoEquipoTbk == Enums.TipoEquipoTbk.PosIntegrado)
            {
                Write(Utils.MessageWithLRC($"\u00020200|{amount}|{idLocalSale}|||{Convert.ToInt32(returnIntermediateMsg)}|\u0003"));
            }
            else if (TipoEquipoTbk == Enums.TipoEquipoTbk.PosAutoServicio)
            {
                Write(Utils.MessageWithLRC($"\u00020200|{amount}|{idLocalSale}|{Convert.ToInt32(returnVoucher)}|{Convert.ToInt32(returnIntermediateMsg)}|\u0003"));
            }
            bool ack = await ReadAck(cancellationToken);
            if (ack)
            {
                Debug.WriteLine("Reconocimiento ACK OK");
                CurrentResponse = "\u00020900|104|"; // Respuestas especiales
                CurrentResponse = await ReadMessage(cancellationToken);
                Debug.WriteLine("First response: " + CurrentResponse);
                var responseCode = CurrentResponse.Substring(1).Split('|')[1];
                while (Consts.IntermediateMsg.Contains(responseCode))
                {
                    CurrentResponse = await ReadMessage(cancellationToken);
                    responseCode = CurrentResponse.Substring(1).Split('|')[1];
                    Debug.WriteLine("Other response: " + CurrentResponse);
                }
            }
            else
            {   // Error de reconocimiento ACK
                Debug.WriteLine("Error de reconocimiento.");
                if (IsOpen) Close();
                throw new TransbankConnectionErrorException("El equipo está desconectado o el puerto configurado no es el correcto ó el dispositivo esta ocupado.");
            }
            Debug.WriteLine("Fin de la operación de venta.");
            if(IsOpen) Close();
        }
        
        /// <summary>
        /// Enviar pooling al equipo de Transbank.
        /// </summary>
        /// <param name="attempts">Número de intentos.</param>
        /// <returns>True si hubo respuesta.</returns>
        public async Task<bool> Poll(int attempts = 3)
        {
            bool result = false;
            int counter = 0;
            try
            {
                do
                {
                    if (TryConnect())
                    {
                        byte[] ackByte = new byte[1];
                        string pooling = Utils.MessageWithLRC("\u00020100\u0003");
                        Console.WriteLine("Out (Hex): " + Utils.ToHexString(pooling));
                        Console.WriteLine("Out (ASCII): " + pooling);
                        Write(pooling);
                        await Task.Run(() => BaseStream.Read(ackByte, 0, 1)); // Read respeta ReadTimeout; ReadAsync no
                        result = Utils.CheckACK(ackByte[0]);
                        if (IsOpen) Close();
                    }
                    if (result)
                    {
                        break;
                    }
                } while (counter++ < attempts);
            }
            catch (Exception ex)
            {
                Console.WriteLine("Error al conectarse con el equipo TransBank. " + ex.Message);
            }
            finally
            {
                if (IsOpen) Close();
            }
            return result;
        }

        /// <summary>
        /// Lee ACK por parte del equipo Pos Transbank.
        /// </summary>
        /// <param name="token">Token de cancelación.</param>
        /// <returns>True si se ha leido el ACK correctamente.</returns>
        private async Task<bool> ReadAck(CancellationToken token)
        {
            byte[] retVal = new byte[1];
            await Task.Run(() =>
            {
                while (!token.IsCancellationRequested && BytesToRead <= 0)
                {
                }
                if (token.IsCancellationRequested)
                {
                    throw new TransbankTokenCanceledException();
                }
                BaseStream.Read(retVal, 0, 1);
            });
            return retVal[0] == Consts.Ack;
        }

        /// <summary>
        /// Lee cualquier otro mensaje que no sea ACK o Pooling.
        /// </summary>
        /// <param name="token">Token de cancelación.</param>
        protected async Task<string> ReadMessage(CancellationToken token)
        {
            string retVal = "";
            await Task.Run(() =>
            {
                while (!token.IsCancellationRequested && BytesToRead <= 0)
                {
                }
                if (token.IsCancellationRequested)
                {
                    throw new TransbankTokenCanceledException();   
                }
                try
                {
                    ReadTo("\u0002");
                    retVal = "\u0002" + ReadTo("\u0003");
                    Write("\u0006");
                }
                catch
                {
                    throw new TransbankReadErrorException();
                }
            });
            Debug.WriteLine("Lectura: " + retVal);
            return retVal;
        }
    } 
}
