/*
 * Hosts the wave ActiveX control in Windows Forms and turns its COM event calls into .NET events.
 * When AxHost asks for a sink, the control builds a multicaster bound to itself and connects it to
 * the control's event source. Each interface call then lands in one of the RaiseOnOn methods,
 * which invoke the matching public event with the control as sender. DetachSink breaks the
 * connection through the saved cookie.
 */
namespace AxWAVEEXCONTROLLib
{
  using System;

  using System.Windows.Forms;


  /// <summary>
  /// The ActiveX host of the wave control. Each event the control raises reaches the matching
  /// .NET event through AxWaveExCtrlEventMulticaster and the RaiseOnOn methods below.
  /// </summary>
  [System.ComponentModel.DesignTimeVisible(true)]
  public class AxWaveExCtrl : AxHost
  {

    private AxWaveExCtrlEventMulticaster eventMulticaster;

    private AxHost.ConnectionPointCookie cookie;

    /// <summary>
    /// The string is the class id that AxHost uses to create the underlying control.
    /// </summary>
    public AxWaveExCtrl() : base("3c1c5a6e-0f4b-4d2a-9a57-5b1e8e2b7c10")
    {
    }

    /// <summary>
    /// Connects the multicaster to the control's _IWaveExCtrlEvents source once the control exists.
    /// </summary>
    protected override void CreateSink()
    {
      // Any failure while connecting is swallowed, which leaves the control usable but with none
      // of its events raised.
      try
      {
        eventMulticaster = new AxWaveExCtrlEventMulticaster(this);
        // The cookie is kept so that DetachSink can break this same connection later.
        cookie = new AxHost.ConnectionPointCookie(GetOcx(), eventMulticaster, typeof(WAVEEXCONTROLLib._IWaveExCtrlEvents));
      }
      catch (Exception)
      {
      }
    }

    protected override void DetachSink()
    {
      // Exceptions from Disconnect are caught, including the one raised when CreateSink never set
      // the cookie, so detaching does not throw.
      try
      {
        cookie.Disconnect();
      }
      catch (Exception)
      {
      }
    }

    public event EventHandler OnPlayDone;

    public event EventHandler OnRecordDone;

    public event EventHandler OnWaveInDataReady;

    public event EventHandler OnWaveOutRequestData;

    public event _IWaveExCtrlEvents_OnDebugEventHandler OnDebug;

    public event EventHandler OnRecordTimeOut;

    public event _IWaveExCtrlEvents_OnConvertProgressEventHandler OnConvertProgress;

    public event _IWaveExCtrlEvents_OnPositionChangeEventHandler OnPositionChange;

    /// <summary>
    /// Each raise method checks for subscribers first, so an event nobody handles is dropped
    /// without error.
    /// </summary>
    internal void RaiseOnOnPlayDone(object sender, EventArgs e)
    {
      if (OnPlayDone != null) OnPlayDone(sender, e);
    }

    internal void RaiseOnOnRecordDone(object sender, EventArgs e)
    {
      if (OnRecordDone != null) OnRecordDone(sender, e);
    }

    internal void RaiseOnOnWaveInDataReady(object sender, EventArgs e)
    {
      if (OnWaveInDataReady != null) OnWaveInDataReady(sender, e);
    }

    internal void RaiseOnOnWaveOutRequestData(object sender, EventArgs e)
    {
      if (OnWaveOutRequestData != null) OnWaveOutRequestData(sender, e);
    }

    internal void RaiseOnOnDebug(object sender, _IWaveExCtrlEvents_OnDebugEvent e)
    {
      if (OnDebug != null) OnDebug(sender, e);
    }

    internal void RaiseOnOnRecordTimeOut(object sender, EventArgs e)
    {
      if (OnRecordTimeOut != null) OnRecordTimeOut(sender, e);
    }

    internal void RaiseOnOnConvertProgress(object sender, _IWaveExCtrlEvents_OnConvertProgressEvent e)
    {
      if (OnConvertProgress != null) OnConvertProgress(sender, e);
    }

    internal void RaiseOnOnPositionChange(object sender, _IWaveExCtrlEvents_OnPositionChangeEvent e)
    {
      if (OnPositionChange != null) OnPositionChange(sender, e);
    }
  }
}
