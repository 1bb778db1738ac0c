/*
 * Reads one message from the card terminal through the POSIntegrado singleton and reduces it to a
 * (success, text, code) triple. Text containing "MessageText" is treated as an intermediate status
 * message: it is cleaned, deserialized, and reported only for message codes 78 through 84. Any
 * other text gets the received marker and goes to ProcessData, whose function code and response
 * message choose the triple. Exceptions are caught, and their message is returned with success
 * false and code "0".
 */
using Soltarix.POSIntegrado;
using Newtonsoft.Json;
using System;

namespace MivaVio
{
    public class ReadingData
    {
        public (bool, string, string) RecibingData()
        { 
            (bool, string, string) response = new(false,"","0");
            try
            {
                var readData = POSIntegrado.Instance.ReadData();
                if (readData.Contains("MessageText"))
                {
                    if (readData.Contains("{\"Received\":true}")){
                        // The received marker is removed here so that what remains can be
                        // deserialized as a single IntermediateMessage.
                        readData = readData.Replace("{\"Received\":true}", "");
                    }
                    // Every backslash-quote pair is removed from the text before deserializing.
                    string data = readData.Replace("\\\"", "");
                    var intermediateMessage = JsonConvert.DeserializeObject<IntermediateMessage>(data);
                    // The range is inclusive, so code 80 gives (true, its MessageText, "80"),
                    // while code 85 leaves the default triple.
                    if(intermediateMessage.GetJsonData().MessageCode >= 78 && intermediateMessage.GetJsonData().MessageCode <= 84)
                    {
                        response.Item1 = true;
                        response.Item2 = intermediateMessage.GetJsonData().MessageText!;
                        response.Item3 = intermediateMessage.GetJsonData().MessageCode.ToString(); 
                    }
                }
                else
                {
                    // ProcessData always gets text that contains the received marker, which is
                    // prepended here if it is absent.
                    if (!readData.Contains("{\"Received\":true}"))
                    {
                        readData = "{\"Received\":true}" + readData;
                    }
                    var terminalResponse = POSIntegrado.Instance.ProcessData(readData);
                    if (terminalResponse != null)
                    {
                        if ((terminalResponse.FunctionCode == 100
                       || terminalResponse.FunctionCode == 102
                       || terminalResponse.FunctionCode == 104
                       || terminalResponse.FunctionCode == 108
                       || terminalResponse.FunctionCode == 105)
                            && (terminalResponse.ResponseMessage == "Aprobado"
                            || terminalResponse.ResponseMessage == "Aprobada"))
                        {
                            response.Item1 = true;
                            // Approved functions in this list return the whole terminal text with
                            // the marker removed, not only the response message.
                            response.Item2 = readData.Contains("{\"Received\":true}") ? readData.Replace("{\"Received\":true}", "") : readData;
                            response.Item3 = terminalResponse.FunctionCode.ToString();
                        }
                        else if (terminalResponse.FunctionCode == 101
                            && (terminalResponse.ResponseMessage == "Aprobado"
                            || terminalResponse.ResponseMessage == "Aprobada"))
                        {
                            response.Item1 = true;
                            // An approved function 101 returns only the response message as its
                            // text.
                            response.Item2 = terminalResponse.ResponseMessage;
                            response.Item3 = terminalResponse.FunctionCode.ToString();
                        }
                        else if ((terminalResponse.FunctionCode == 100
                            || terminalResponse.FunctionCode == 102
                            || terminalResponse.FunctionCode == 104
                            || terminalResponse.FunctionCode == 105
                            || terminalResponse.FunctionCode == 108)
                            && terminalResponse.ResponseMessage != "Aprobado"
                            && terminalResponse.ResponseMessage != "Aprobada")
                        {
                            // A declined sale gives its response code; the other functions
                            // give their function code, which the caller matches per command.
                            response.Item1 = false;
                            response.Item2 = terminalResponse.ResponseMessage;
                            // For example, a declined function 104 gives code "104", while a
                            // declined 100 gives its ResponseCode instead.
                            response.Item3 = (terminalResponse.FunctionCode == 100 ? terminalResponse.ResponseCode : terminalResponse.FunctionCode).ToString();
                        }
                        else
                        {
                            // Every other result, including non-approved codes not listed above,
                            // reports success.
                            response.Item1 = true;
                            response.Item2 = terminalResponse.ResponseMessage;
                            response.Item3 = terminalResponse.FunctionCode.ToString();
                        }
                    }
                }
                
            }
            catch(JsonException e)
            {
                // Deserialization errors land here, and Item1 stays false and Item3 stays "0".
                response.Item2 = e.Message;
            }
            catch(Exception e)
            {
                // Any other failure, including one raised by ReadData or ProcessData, also yields
                // false with the exception message.
                response.Item2 = e.Message;
            }
            return response;
        }
    }
}
