// The control's events reaching .NET handlers, as a script for Mono's csharp. The multicaster is
// called here as the wave control would call it through _IWaveExCtrlEvents.
// Run from the repository root:  xvfb-run -a csharp -r:System.Windows.Forms -r:out/AxInterop.WAVEEXCONTROLLib.dll -r:out/Interop.WAVEEXCONTROLLib.dll 001_AxWAVEEXCONTROLLib/examples/Events.cs
using AxWAVEEXCONTROLLib;

var control = new AxWaveExCtrl();
control.OnPlayDone += (s, e) => System.Console.WriteLine("PlayDone from the control: " + (s == control));
control.OnDebug += (s, e) => System.Console.WriteLine("Debug: " + e.message + ", code " + e.lRefCode);
control.OnConvertProgress += (s, e) => System.Console.WriteLine("ConvertProgress: " + e.nProgress + " of " + e.nProgressMax);
control.OnPositionChange += (s, e) => System.Console.WriteLine("PositionChange: new=" + e.newPosition + ", old=" + e.oldPosition);

WAVEEXCONTROLLib._IWaveExCtrlEvents events = new AxWaveExCtrlEventMulticaster(control);
events.OnPlayDone();
events.OnDebug("buffer full", 7);
events.OnConvertProgress(30, 100);
events.OnPositionChange(120, 80);
