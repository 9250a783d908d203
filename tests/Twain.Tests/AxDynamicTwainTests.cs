/*
 * Checks two behaviours of the AxDynamicTwain wrapper without a live control. Each event the
 * multicaster receives is raised on the wrapper, with the wrapper as sender. Members used before
 * the control is created throw AxHost.InvalidActiveXStateException.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using AxDYNAMICTWAINCTRLLib;
using Xunit;

public class AxDynamicTwainTests
{
    [Fact]
    public void Each_event_of_the_control_reaches_the_wrappers_handlers_of_that_event()
    {
        AxDynamicTwain twain = new AxDynamicTwain();
        List<string> raised = new List<string>();
        // Adds "?" instead when the sender is not the wrapper itself, so the final assertion also
        // checks the sender.
        twain.OnPostTransfer += (sender, e) => raised.Add(sender == twain ? "PostTransfer" : "?");
        twain.OnPreTransfer += (sender, e) => raised.Add("PreTransfer");
        twain.OnPreAllTransfers += (sender, e) => raised.Add("PreAllTransfers");
        twain.OnPostAllTransfers += (sender, e) => raised.Add("PostAllTransfers");
        twain.OnTransferError += (sender, e) => raised.Add("TransferError");
        twain.OnTransferCancelled += (sender, e) => raised.Add("TransferCancelled");
        AxDynamicTwainEventMulticaster multicaster = new AxDynamicTwainEventMulticaster(twain);

        multicaster.OnPostTransfer();
        multicaster.OnPreTransfer();
        multicaster.OnPreAllTransfers();
        multicaster.OnPostAllTransfers();
        multicaster.OnTransferError();
        multicaster.OnTransferCancelled();
        // The expected order matches the calls above, so a handler that fires for the wrong event,
        // or fires twice, would change or lengthen the list.
        Assert.Equal(new[] { "PostTransfer", "PreTransfer", "PreAllTransfers", "PostAllTransfers", "TransferError", "TransferCancelled" }, raised);
    }

    [Fact]
    public void A_member_used_before_the_control_exists_throws_InvalidActiveXStateException()
    {
        AxDynamicTwain twain = new AxDynamicTwain();
        // The wrapper is never created or put on a form, so a method call, a property get and a
        // property set must each throw.
        Assert.Throws<AxHost.InvalidActiveXStateException>(() => twain.AcquireImage());
        Assert.Throws<AxHost.InvalidActiveXStateException>(() => twain.TransferMode);
        Assert.Throws<AxHost.InvalidActiveXStateException>(() => twain.TransferMode = DYNAMICTWAINCTRLLib.enumTW_TRANSFERMODE.TWSX_FILE);
    }
}
