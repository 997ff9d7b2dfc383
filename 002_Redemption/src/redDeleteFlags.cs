/*
 * Declares three delete options, numbered 0, 1 and 2 in declaration order.
 */
using System;
using System.Runtime.InteropServices;

namespace Redemption {
    /// <summary>
    /// Delete flags. Redemption
    /// </summary>
    [Guid("6256FFC9-99C6-44CB-86CE-FD6DC182C222")]
    public enum redDeleteFlags {
        dfSoftDelete = 0,
        /// <summary>
        /// Takes the value 1 implicitly, so reordering these members changes their numbers.
        /// </summary>
        dfMoveToDeletedItems,
        dfHardDelete,
    }
}
