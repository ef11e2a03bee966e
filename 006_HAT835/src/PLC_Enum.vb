' Debug data from the PLC is addressed by index. PLC_DebugData counts from 0 through flag groups,
' counters, timers and a variable pair, and PLC_DebugData_EX starts its own timer block at 123.
Imports NorleNix.Publics
Public Enum PLC_DebugData As Integer
    Flag1_16
    Flag17_32
    Flag33_40
    Counter1
    Counter2
    Counter3
    Counter4
    Counter5
    Counter6
    Counter7
    Counter8
    Counter9
    Counter10
    Counter11
    Counter12
    Counter13
    Counter14
    Counter15
    Counter16
    Counter17
    Counter18
    Counter19
    Counter20

    ''' <summary>
    ''' Timer1 follows 3 flag groups and 20 counters, so it is 23 and Timer20 is 42.
    ''' </summary>
    Timer1
    Timer2
    Timer3
    Timer4
    Timer5
    Timer6
    Timer7
    Timer8
    Timer9
    Timer10
    Timer11
    Timer12
    Timer13
    Timer14
    Timer15
    Timer16
    Timer17
    Timer18
    Timer19
    Timer20

    ''' <summary>
    ''' Var1L is 43 and Var1H is 44.
    ''' </summary>
    Var1L
    Var1H
End Enum
Public Enum PLC_DebugData_EX As Integer
    Timer1 = 123
    Timer2
    Timer3
    Timer4
    Timer5
    Timer6
    Timer7
    Timer8
    Timer9
    Timer10
    Timer11
    Timer12
    Timer13
    Timer14
    Timer15
    Timer16
    Timer17
    Timer18
    Timer19
    Timer20

    ''' <summary>
    ''' TimerPulse1 is 143, right after Timer20 at 142, which puts R_data1_L at 163.
    ''' </summary>
    TimerPulse1
    TimerPulse2
    TimerPulse3
    TimerPulse4
    TimerPulse5
    TimerPulse6
    TimerPulse7
    TimerPulse8
    TimerPulse9
    TimerPulse10
    TimerPulse11
    TimerPulse12
    TimerPulse13
    TimerPulse14
    TimerPulse15
    TimerPulse16
    TimerPulse17
    TimerPulse18
    TimerPulse19
    TimerPulse20

    R_data1_L
    R_data1_H
    R_data2_L
    R_data2_H
End Enum
