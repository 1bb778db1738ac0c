/*
 * Helpers for building and reading POS frames. MessageWithLRC appends the checksum to every
 * outgoing command, CheckACK tests a single reply byte, and the dictionary and string extensions
 * supply fallback values. ExtractPrintField turns the print field of a response into voucher
 * lines.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Text;

namespace PosTbkCs
{
    public static class Utils
    {
        
        public static bool CheckACK(byte ack)
        {
            Debug.WriteLine("In: " + $"{ack:x2}");
            return ack == Defaults.Consts.Ack;
        }
        
        public static string ToHexString(string text)
        {
            return BitConverter.ToString(Encoding.Default.GetBytes(text)).Replace('-', ' ');
        }
        
        internal static string MessageWithLRC(string message)
        {
            return message + Lrc(message);
        }

        internal static char Lrc(string message)
        {
            var lrc = '\x00';
            for (var i = 1; i < message.Length; ++i)
                lrc ^= message[i];
            return lrc;
        }
        
        /// <summary>
        /// Any key that is not found returns a fixed Spanish message instead of throwing, so an
        /// unknown response code still produces text.
        /// </summary>
        internal static string GetFirstOrDefault<T0, T1>(this Dictionary<T0, T1> dic, T0 keyValue)
        {
            var retVal = "";
            try
            {
                retVal = dic[keyValue].ToString();
            }
            catch (KeyNotFoundException)
            {
                retVal = "Mensaje no encontrado en el diccionario de respuestas.";
            }

            return retVal;
        }
        
        internal static int TryGetIntOrDefault(this string str, int defaultValue = 0)
        {
            // TbkResponseEventArgs calls this with 94, so a code field that is not numeric maps to
            // the "Error al procesar respuesta." entry.
            if (!int.TryParse(str, out int result)) result = defaultValue;
            return result;
        }
        
        /// <summary>
        /// Every failure, including a short response or a bad length, is caught and returns false.
        /// </summary>
        public static bool ExtractPrintField(string rawResponse, out string PrintTextVoucher)
        {
            PrintTextVoucher = "";
            var retVal = false;
            try
            {
                if (rawResponse.Split('|').Length < 16)
                    throw new Exception("Error (68). Respuesta cruda no valida.");
                var response = rawResponse.Split('|');
                var printField =
                    response[Defaults.Dictionaries.ResponseParameterMap["PrintingField"]];
                // The print field is fixed 40-character lines joined together; for example, 80
                // characters become two lines, each followed by Environment.NewLine. A length that
                // is not a multiple of 40 throws before any text is added, so the output stays
                // empty.
                if (printField.Length % 40 != 0) throw new Exception("Error (78). Respuesta cruda mal formada");
                for (var i = 0; i < printField.Length; i += 40)
                    PrintTextVoucher += printField.Substring(i, 40) + Environment.NewLine;
                if (PrintTextVoucher.Length > 0)
                {
                    retVal = true;
                }
            }
            catch (Exception)
            {
            }
            return retVal;
        }
    }
}
