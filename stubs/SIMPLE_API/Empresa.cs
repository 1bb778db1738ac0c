// Stand-in for SIMPLE_API's issuing company: what 020 fills from
// My.DTE.Estructuras.Empresa.mdlEmpresa before it generates, packs or sends documents.
using System;

namespace SIMPLE_API.AutoGeneradorDTE
{
    public class Empresa
    {
        public string Rut { get; set; }
        public string DV { get; set; }
        public string RazonSocial { get; set; }
        public string GiroComercial { get; set; }
        public string Comuna { get; set; }
        public string Direccion { get; set; }
        public DateTime FechaResolucion { get; set; }
        public string NumeroResolucion { get; set; }
        public bool DatosOK { get; set; }
    }
}
