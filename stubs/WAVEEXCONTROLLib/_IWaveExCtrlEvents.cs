// Stand-in for the wave control's COM type library (WAVEEXCONTROLLib), which is not to be had
// here: only the event interface that AxWaveExCtrlEventMulticaster implements.
namespace WAVEEXCONTROLLib
{
  public interface _IWaveExCtrlEvents
  {
    void OnPlayDone();
    void OnRecordDone();
    void OnWaveInDataReady();
    void OnWaveOutRequestData();
    void OnDebug(string message, int lRefCode);
    void OnRecordTimeOut();
    void OnConvertProgress(int nProgress, int nProgressMax);
    void OnPositionChange(int newPosition, int oldPosition);
  }
}
