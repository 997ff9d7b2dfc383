/*
 * Checks that, once RedemptionServer.Server.Register has run, a new SafeMailItem given a mail item
 * through Item returns that item's body text.
 */
using Redemption;
using Xunit;

namespace Redemption.Tests
{
    public class SafeMailItemTests
    {
        [Fact]
        public void NewSafeMailItemReadsTheBodyOfTheItemItIsGiven()
        {
            RedemptionServer.Server.Register();
            SafeMailItem safeItem = new SafeMailItem();
            safeItem.Item = new OutlookHost.MailItem("Please find the report attached.", 0);

            Assert.Equal("Please find the report attached.", safeItem.Body);
        }
    }
}
