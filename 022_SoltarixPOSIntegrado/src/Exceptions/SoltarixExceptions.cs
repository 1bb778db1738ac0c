/*
 * Declares a set of exception types, one per report or sale operation. Each derives directly from
 * Exception rather than from a shared base, so a handler must name each type or catch Exception
 * itself. Every type has one constructor taking a message and an inner exception, so each is
 * raised by wrapping an underlying failure whose details stay reachable through InnerException.
 */
using System;

namespace Soltarix.POSIntegrado.Exceptions
{
    public class SimReportException : Exception
    {
        public SimReportException(string message, Exception inner) : base(message, inner)
        {
        }
    }

    /// <summary>
    /// Like every type here, it has no parameterless or message-only constructor, so throwing it
    /// requires passing an inner argument.
    /// </summary>
    public class ParameterReportException : Exception
    {
        public ParameterReportException(string message, Exception inner) : base(message, inner)
        {
        }
    }

    public class DefaultSaleTypeException : Exception
    {
        public DefaultSaleTypeException(string message, Exception inner) : base(message, inner)
        {
        }
    }

    public class TipReportException : Exception
    {
        public TipReportException(string message, Exception inner) : base(message, inner)
        {
        }
    }

    public class SalesBySellerException : Exception
    {
        public SalesBySellerException(string message, Exception inner) : base(message, inner)
        {
        }
    }

    public class DuplicateOthersException : Exception
    {
        public DuplicateOthersException(string message, Exception inner) : base(message, inner)
        {
        }
    }

    public class ReturnException : Exception
    {
        public ReturnException(string message, Exception inner) : base(message, inner)
        {
        }
    }

    public class DetailsException : Exception
    {
        public DetailsException(string message, Exception inner) : base(message, inner)
        {
        }
    }

    /// <summary>
    /// TotalsException and DetailsException are unrelated types, so a catch for one does not handle
    /// the other.
    /// </summary>
    public class TotalsException : Exception
    {
        public TotalsException(string message, Exception inner) : base(message, inner)
        {
        }
    }

    public class RefundException : Exception
    {
        public RefundException(string message, Exception inner) : base(message, inner)
        {
        }
    }

    public class LastVoucherException : Exception
    {
        public LastVoucherException(string message, Exception inner) : base(message, inner)
        {
        }
    }

    public class CloseException : Exception
    {
        public CloseException(string message, Exception inner) : base(message, inner)
        {
        }
    }

    /// <summary>
    /// SaleException is not a base of CancelSaleException or of the other sale-related types, so
    /// catching it handles only this type.
    /// </summary>
    public class SaleException : Exception
    {
        public SaleException(string message, Exception inner) : base(message, inner)
        {
        }
    }
}
