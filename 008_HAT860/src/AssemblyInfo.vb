' 测试项目可见本项目的 Friend 成员（模块、窗体控件）
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("HAT860.Tests")>
