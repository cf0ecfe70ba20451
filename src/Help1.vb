''' <summary>
''' Shows the rules of play and the keyboard keys in a text box when the help form loads, and the
''' close button dismisses it.
''' </summary>
Public Class Help1

    Private Sub Help1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each line feed in the text is turned into a carriage return and line feed pair, which is
        ' the break a multiline TextBox shows as a new line. The blank lines keep the paragraphs
        ' apart.
        TxtHelp.Text = Replace("How to play Bid Euchre

Two teams play: you, South, with your partner North, against West and East.

The deck is a double deck of 48 cards, nine to ace in four suits, and each seat is dealt twelve cards.

Bidding: each seat bids a number of tricks with a trump suit or No Trumps, or passes. A bid must be higher than any bid already standing.

The highest bidder names trumps and leads the first trick.

Card order: the jack of trumps (the right bower) is the highest card, then the other jack of the same colour (the left bower, which counts as a trump), then ace, king, queen, ten and nine.

Play: you must follow the suit that was led when you can. Click a card in your hand to play it; Carry On takes the next trick.

Scoring: a team that makes its bid scores the tricks it took; a team that fails loses the number it bid, and the other side scores its tricks. The first team to reach the target score wins the game.

Keys: F2 deals a new game, F4 opens Options (names and target score), F1 opens this help.", vbLf, vbCrLf)
    End Sub

    ''' <summary>
    ''' Closing this form affects only the help window and leaves the game form's state untouched.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

End Class
