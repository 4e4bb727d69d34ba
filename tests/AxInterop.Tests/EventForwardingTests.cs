/*
 * Checks that the multicaster forwards every event interface call to the matching control event,
 * with the control as sender and the arguments in order. The interface is called directly, with no
 * COM connection involved.
 */
using System.Collections.Generic;
using AxWAVEEXCONTROLLib;
using Xunit;

public class EventForwardingTests
{
    [Fact]
    public void EveryControlEventReachesItsHandlerWithTheControlAsSender()
    {
        var control = new AxWaveExCtrl();
        var seen = new List<string>();
        // A handler records its event only when the sender is the control itself, so a wrong
        // sender shows up as a missing entry.
        control.OnPlayDone += (s, e) => { if (s == control) seen.Add("PlayDone"); };
        control.OnRecordDone += (s, e) => { if (s == control) seen.Add("RecordDone"); };
        control.OnWaveInDataReady += (s, e) => { if (s == control) seen.Add("WaveInDataReady"); };
        control.OnWaveOutRequestData += (s, e) => { if (s == control) seen.Add("WaveOutRequestData"); };
        control.OnDebug += (s, e) => { if (s == control) seen.Add("Debug " + e.message + " " + e.lRefCode); };
        control.OnRecordTimeOut += (s, e) => { if (s == control) seen.Add("RecordTimeOut"); };
        control.OnConvertProgress += (s, e) => { if (s == control) seen.Add("ConvertProgress"); };
        control.OnPositionChange += (s, e) => { if (s == control) seen.Add("PositionChange"); };

        WAVEEXCONTROLLib._IWaveExCtrlEvents events = new AxWaveExCtrlEventMulticaster(control);
        events.OnPlayDone();
        events.OnRecordDone();
        events.OnWaveInDataReady();
        events.OnWaveOutRequestData();
        events.OnDebug("buffer full", 7);
        events.OnRecordTimeOut();
        events.OnConvertProgress(1, 2);
        events.OnPositionChange(1, 2);

        // The list must match exactly, so a missing, repeated or reordered event fails the test.
        Assert.Equal(new[] { "PlayDone", "RecordDone", "WaveInDataReady", "WaveOutRequestData", "Debug buffer full 7",
                             "RecordTimeOut", "ConvertProgress", "PositionChange" }, seen);
    }

    [Fact]
    public void PositionAndProgressArgumentsKeepTheirOrder()
    {
        var control = new AxWaveExCtrl();
        string seen = "";
        control.OnPositionChange += (s, e) => seen += "new=" + e.newPosition + " old=" + e.oldPosition + ";";
        control.OnConvertProgress += (s, e) => seen += e.nProgress + " of " + e.nProgressMax;

        var events = new AxWaveExCtrlEventMulticaster(control);
        // Distinct values catch a swap: 120 and 80 must read back as new=120 old=80, not the
        // reverse.
        events.OnPositionChange(120, 80);
        // In the same way, 30 and 100 must come out as 30 of 100.
        events.OnConvertProgress(30, 100);

        Assert.Equal("new=120 old=80;30 of 100", seen);
    }
}
