# Sourced before Mono runs the program against a pseudo-terminal. A pseudo-terminal has no modem
# lines, and Mono's SerialPort.Open fails setting RTS there, so this points MONO_CONFIG at a copy
# of the machine's Mono config in which that call (set_signal) is mapped to a harmless one.
mono_config=$(mktemp)
sed 's|^\(\s*\)\(<dllmap dll="MonoPosixHelper"\)|\1<dllmap dll="MonoPosixHelper"><dllentry dll="libc.so.6" name="set_signal" target="getpid"/></dllmap>\n\1\2|' /etc/mono/config > "$mono_config"
export MONO_CONFIG=$mono_config
