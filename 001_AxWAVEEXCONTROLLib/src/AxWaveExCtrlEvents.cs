/*
 * Turns COM callbacks from the wave control into .NET events on AxWaveExCtrl. The multicaster
 * implements the control's COM event interface, and each callback packs its arguments into an
 * event object before calling the matching Raise method on the parent, with the parent as sender.
 * Callbacks without arguments send a fresh System.EventArgs, and the other three send the small
 * argument classes defined here. The delegates give handler signatures for those three.
 */
namespace AxWAVEEXCONTROLLib
{
  using System;
  
  using System.Windows.Forms;
  

  /// <summary>
  /// Holds the OnDebug arguments as public fields exactly as received. It does not derive from
  /// EventArgs, so handlers must use the matching delegate below.
  /// </summary>
  public class _IWaveExCtrlEvents_OnDebugEvent
  {
    
    public string message;

    public int lRefCode;
  
    public _IWaveExCtrlEvents_OnDebugEvent(string message, int lRefCode)
    {
      this.message = message;
      this.lRefCode = lRefCode;
    }

  }


  public class _IWaveExCtrlEvents_OnConvertProgressEvent
  {
    
    public int nProgress;

    public int nProgressMax;
  
    public _IWaveExCtrlEvents_OnConvertProgressEvent(int nProgress, int nProgressMax)
    {
      this.nProgress = nProgress;
      this.nProgressMax = nProgressMax;
    }

  }


  public class _IWaveExCtrlEvents_OnPositionChangeEvent
  {
    
    public int newPosition;

    public int oldPosition;
  
    public _IWaveExCtrlEvents_OnPositionChangeEvent(int newPosition, int oldPosition)
    {
      this.newPosition = newPosition;
      this.oldPosition = oldPosition;
    }

  }


  /// <summary>
  /// ClassInterfaceType.None exposes only the implemented event interface to COM and generates no
  /// class interface for the sink.
  /// </summary>
  [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
  public class AxWaveExCtrlEventMulticaster : WAVEEXCONTROLLib._IWaveExCtrlEvents
  {
    
    /// <summary>
    /// Every callback dereferences this, so a null parent throws on the first event.
    /// </summary>
    private AxWaveExCtrl parent;
  
    public AxWaveExCtrlEventMulticaster(AxWaveExCtrl parent)
    {
      this.parent = parent;
    }
    
    
    public virtual void OnPlayDone()
    {
      System.EventArgs e = new System.EventArgs();
      parent.RaiseOnOnPlayDone(parent, e);
    }
    
    public virtual void OnRecordDone()
    {
      System.EventArgs e = new System.EventArgs();
      parent.RaiseOnOnRecordDone(parent, e);
    }
    
    public virtual void OnWaveInDataReady()
    {
      System.EventArgs e = new System.EventArgs();
      parent.RaiseOnOnWaveInDataReady(parent, e);
    }
    
    public virtual void OnWaveOutRequestData()
    {
      System.EventArgs e = new System.EventArgs();
      parent.RaiseOnOnWaveOutRequestData(parent, e);
    }
    
    public virtual void OnDebug(string message, int lRefCode)
    {
      _IWaveExCtrlEvents_OnDebugEvent e = new _IWaveExCtrlEvents_OnDebugEvent(message, lRefCode);
      parent.RaiseOnOnDebug(parent, e);
    }
    
    public virtual void OnRecordTimeOut()
    {
      System.EventArgs e = new System.EventArgs();
      parent.RaiseOnOnRecordTimeOut(parent, e);
    }
    
    public virtual void OnConvertProgress(int nProgress, int nProgressMax)
    {
      _IWaveExCtrlEvents_OnConvertProgressEvent e = new _IWaveExCtrlEvents_OnConvertProgressEvent(nProgress, nProgressMax);
      parent.RaiseOnOnConvertProgress(parent, e);
    }
    
    /// <summary>
    /// The COM callback passes the new position first. The constructor keeps that order, so
    /// swapping the arguments here would reverse them for handlers.
    /// </summary>
    public virtual void OnPositionChange(int newPosition, int oldPosition)
    {
      _IWaveExCtrlEvents_OnPositionChangeEvent e = new _IWaveExCtrlEvents_OnPositionChangeEvent(newPosition, oldPosition);
      parent.RaiseOnOnPositionChange(parent, e);
    }
    
  }




  /// <summary>
  /// Only events that carry arguments need their own handler types.
  /// </summary>
  public delegate void _IWaveExCtrlEvents_OnConvertProgressEventHandler(object sender, _IWaveExCtrlEvents_OnConvertProgressEvent e);

  public delegate void _IWaveExCtrlEvents_OnDebugEventHandler(object sender, _IWaveExCtrlEvents_OnDebugEvent e);

  public delegate void _IWaveExCtrlEvents_OnPositionChangeEventHandler(object sender, _IWaveExCtrlEvents_OnPositionChangeEvent e);

}
