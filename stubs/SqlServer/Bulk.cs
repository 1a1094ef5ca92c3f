// Stands in for Microsoft SQL Server: "insert bulk" and the BULK LOAD message of SqlBulkCopy.
using System;
using System.Collections.Generic;

namespace PhxSqlServer
{
    public partial class Session
    {
        void BulkLoad(byte[] a)
        {
            w.Message(true, 4860, 16, "Bulk load is not supported.");
            w.Done(0xFD, 2, 0, 0);
        }
    }
}
