#!/usr/bin/env bash
# Stand-in for the Raldavex pump controller, a device on a serial line. It makes a pty pair with
# socat, links one end as PORT in the current folder (the program probes COM1..COM9 there) and the
# other as PORT.geraet, and every second writes one frame to PORT.geraet: 54 48 50, then the 22
# payload bytes computed from the arguments below. Values of two or four bytes go low byte first.
# For type 12, payload byte 1 holds offset-temp (high nibble) and diff-temp (low nibble), and
# byte 20 the pump status (high nibble) and the operating status (low nibble).
# Use: raldavex-device.sh [PORT TYPE TEMP1 TEMP2 PWM DIFF-TEMP MIN-SPEED START-TIME MINUTES
#                          LOW MIDDLE HIGH STATUS OFFSET-TEMP PUMP-STATUS]; temperatures in tenths of a degree.
port=${1:-COM3} typ=${2:-10} temp1=${3:-452} temp2=${4:-387} pwm=${5:-65} diff=${6:-8} minpwm=${7:-30}
anlauf=${8:-10} minuten=${9:-9000} niedrig=${10:-600} mittel=${11:-300} hoch=${12:-100} status=${13:-1}
offset=${14:-3} pumpe=${15:-0}
b1=$diff b20=$status
if [ "$typ" = 12 ]; then b1=$((offset * 16 + diff)) b20=$((pumpe * 16 + status)); fi
le() { for ((i = 0; i < $2; i++)); do printf '\\x%02x' $((($1 >> 8 * i) & 255)); done; }
frame="\x54\x48\x50$(le $typ 1)$(le $b1 1)$(le $minpwm 1)$(le $temp1 2)$(le $temp2 2)$(le $pwm 1)$(le $anlauf 2)"
frame+="$(le $minuten 4)$(le $niedrig 2)$(le $mittel 2)$(le $hoch 2)$(le $b20 1)\x00"
socat pty,raw,echo=0,link="$port" pty,raw,echo=0,link="$port.geraet" &
trap "kill $!; wait" EXIT
while [ ! -e "$port.geraet" ]; do sleep 0.1; done
exec 3>"$port.geraet"
while true; do printf "$frame" >&3; sleep 1; done
